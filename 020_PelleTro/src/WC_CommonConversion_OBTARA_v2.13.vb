' Builds destination payment types and their GL accounts from the source system's CR transaction
' codes and chart of accounts, and resolves payment types, payment names, user numbers and a USCC
' affiliation code type during conversion. AddPaymentTypes fills mobj_DestTable_PaymentTypes and
' mobj_DestTable_Accounts, then either pushes the payment types through ConversionGateway and
' clears the table, or hands it on through the TableComplete event. The GetPaymentType lookups
' reload that same table from the destination database whenever it is empty, so they see rows
' written by AddPaymentTypes. GetPaymentNameFromTranID fills its source-side cache on first use
' and reuses it on later calls.
Imports WelviNo
Imports BraraLin
Imports PrisaLin
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Linq

Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region " Local Variables"
#End Region

#Region " Methods and Functions"
    ''' <summary>
    ''' Reads every non-legacy CR code from trdl and the whole glma table into memory, then names
    ''' each payment type by the description of its credit GL account, so a trdl row whose gl_acct
    ''' has no glma match produces nothing.
    ''' </summary>
    Public Overridable Sub AddPaymentTypes()
        Dim achKeywords As List(Of String)
        Dim cashkeywords As List(Of String)
        Dim ccKeywords As List(Of String)
        Dim ckKeywords As List(Of String)
        Dim achAdded As Boolean
        Dim intCount As Integer = 0

        ckKeywords = New List(Of String)
        ckKeywords.Add("chk")
        ckKeywords.Add("check")
        ckKeywords.Add("ch")
        ckKeywords.Add("ck")
        ckKeywords.Add("ckg")
        cashkeywords = New List(Of String)
        cashkeywords.Add("csh")
        cashkeywords.Add("cash")
        ccKeywords = New List(Of String)
        ccKeywords.Add("cc")
        ccKeywords.Add("credit")
        ccKeywords.Add("cred")
        ccKeywords.Add("amex")
        ccKeywords.Add("mc")
        ccKeywords.Add("visa")
        ccKeywords.Add("disc")
        ccKeywords.Add("discover")
        ccKeywords.Add("master")

        achKeywords = New List(Of String)
        achKeywords.Add("ach")

        achAdded = False
        Dim objDirectDA As OleDbDataAdapter = GetSourceDataAdapter()
        ' The credit account comes from gl_acct and the debit account from gl_db_acct; both are
        ' trimmed before matching against glma.
        objDirectDA.SelectCommand.CommandText = "select trdl.acctcode, trdl.basis, trdl.gl_acct, trdl.gl_db_acct, trdl.type from trdl where type='CR' and legacy=0"
        Dim tblTranTypes As New DataTable
        objDirectDA.Fill(tblTranTypes)
        objDirectDA.SelectCommand.CommandText = "select gl_acct, gl_desc from glma"
        Dim tblGLMA As New DataTable
        objDirectDA.Fill(tblGLMA)
        objDirectDA.Dispose()

        Dim intTotalRows As Integer = tblTranTypes.Rows.Count

        Dim dtmStart As DateTime = DateTime.Now

        Dim lstNameValues As New List(Of WC_NameValueValue)
        For Each row As DataRow In tblTranTypes.Rows
            Dim strCreditAccount As String = row("gl_acct").ToString.Trim
            Dim strDebitAccount As String = row("gl_db_acct").ToString.Trim
            ' A blank debit account takes mstr_DefaultDebitAccount only when that default is
            ' itself non-blank; otherwise it stays empty and no debit account row is created
            ' below.
            If strDebitAccount = String.Empty Then
                If mstr_DefaultDebitAccount <> String.Empty Then
                    strDebitAccount = mstr_DefaultDebitAccount
                End If
            End If
            Dim result = From glRow As DataRow In tblGLMA.Rows Where glRow("gl_acct").ToString.Trim = strCreditAccount Select glRow

            Dim creditAccountRow = result.FirstOrDefault

            If creditAccountRow IsNot Nothing Then
                Dim strPaymentName As String = creditAccountRow("gl_desc").ToString.Trim
                Dim nvNewPaymentType As New WC_NameValueValue
                nvNewPaymentType.Name = strPaymentName
                nvNewPaymentType.Value1 = strCreditAccount
                nvNewPaymentType.Value2 = strDebitAccount

                Dim existingPayment

                ' Decides what counts as a duplicate. Example: two trdl rows whose credit accounts
                ' share the description "Visa" but have debit accounts 1010 and 1020 give two
                ' payment types when duplicates are allowed, and only the first when they are not,
                ' because then the name alone is compared.
                If mbol_AllowDuplicateRevenueItems = True Then
                    existingPayment = (From p As WC_NameValueValue In lstNameValues Where p.Name = strPaymentName AndAlso CStr(p.Value1) = strCreditAccount AndAlso CStr(p.Value2) = strDebitAccount Select p).Count
                Else
                    existingPayment = (From p As WC_NameValueValue In lstNameValues Where p.Name = strPaymentName Select p).Count
                End If
                If existingPayment < 1 Then
                    ' Every new payment type uses its GL description as both Descr and PaymentType
                    ' and has a Debit normal balance.
                    Dim newRow As dsPaymentTypes.PaymentTypesRow = mobj_DestTable_PaymentTypes.NewPaymentTypesRow
                    newRow.Descr = strPaymentName
                    newRow.PaymentType = strPaymentName
                    newRow.NormalBalance = "Debit"
                    newRow.CreditAccount = strCreditAccount
                    newRow.DebitAccount = strDebitAccount
                    ' The achAdded guard allows at most one of the ACH, credit card, cash and
                    ' check flags per row, tested in that order; it is reset to False before the
                    ' next row.
                    If GetPaymentTypeBasisFromList(newRow.Descr, achKeywords) AndAlso Not achAdded Then
                        newRow.Item("ACHType") = True
                        achAdded = True
                    End If
                    If GetPaymentTypeBasisFromList(newRow.Descr, ccKeywords) AndAlso Not achAdded Then
                        newRow.CreditCardType = True
                        achAdded = True
                    End If
                    If GetPaymentTypeBasisFromList(newRow.Descr, cashkeywords) AndAlso Not achAdded Then
                        newRow.CashBasis = True
                        achAdded = True
                    End If
                    If GetPaymentTypeBasisFromList(newRow.Descr, ckKeywords) AndAlso Not achAdded Then
                        newRow.CheckType = True
                        achAdded = True
                    End If
                    If strPaymentName.Trim.Length = 0 Then
                        strPaymentName = newRow.Descr
                    End If
                    ' marl_Accounts records every account number already queued, so an account
                    ' shared by several payment types, or by the debit and credit side of one, is
                    ' added to the Accounts table once, described by the first payment name that
                    ' used it.
                    If newRow.DebitAccount <> String.Empty Then
                        If Not marl_Accounts.Contains(newRow.DebitAccount) Then
                            Dim nwRow As dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow
                            nwRow.AccountNum = newRow.DebitAccount
                            nwRow.Descr = strPaymentName
                            mobj_DestTable_Accounts.Rows.Add(nwRow)
                            marl_Accounts.Add(newRow.DebitAccount)
                        End If
                    End If
                    If newRow.CreditAccount <> String.Empty Then
                        If Not marl_Accounts.Contains(newRow.CreditAccount) Then
                            Dim nwRow As dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow
                            nwRow.AccountNum = newRow.CreditAccount
                            nwRow.Descr = strPaymentName
                            mobj_DestTable_Accounts.Rows.Add(nwRow)
                            marl_Accounts.Add(newRow.CreditAccount)
                        End If
                    End If
                    achAdded = False
                    ' The name/value entry is recorded only when a row is actually added, so later
                    ' duplicate checks compare against accepted payment types only.
                    lstNameValues.Add(nvNewPaymentType)
                    mobj_DestTable_PaymentTypes.AddPaymentTypesRow(newRow)
                End If
            End If
            intCount += 1
        Next
        ' When PopulateData is set, the table is written and then cleared, which makes the
        ' GetPaymentType lookups reload it from the destination database; otherwise the filled
        ' table is passed on through TableComplete.
        If PopulateData Then
            ConversionGateway.PopulatePaymentTypesTable(mobj_DestTable_PaymentTypes, True, False, Nothing)
            mobj_DestTable_PaymentTypes.Clear()
            mobj_DestTable_PaymentTypes.Dispose()
        Else
            RaiseEvent TableComplete(mobj_DestTable_PaymentTypes, GetType(dsPaymentTypes.PaymentTypesDataTable))
        End If
    End Sub
    ''' <summary>
    ''' Finds the first payment type whose CreditAccount equals the given credit account or whose
    ''' DebitAccount equals the given debit account, so a match on either side is enough. Value1
    ''' holds PaymentTypeID and Value2 holds the PaymentType name.
    ''' </summary>
    Public Overridable Function GetPaymentType(ByVal strDebitAccount As String, ByVal strCreditAccount As String) As WC_NameValueValue
        Dim nvResult As New WC_NameValueValue
        If strDebitAccount <> String.Empty Or strCreditAccount <> String.Empty Then
            ' An empty table is treated as not yet loaded and is filled from the destination
            ' PaymentTypes table. That loaded table then stays in mobj_DestTable_PaymentTypes for
            ' later calls.
            If mobj_DestTable_PaymentTypes.Rows.Count < 1 Then
                Dim adp As SqlDataAdapter = GetDestDataAdapter()
                adp.SelectCommand.CommandText = "select * from PaymentTypes"
                adp.Fill(mobj_DestTable_PaymentTypes)
            End If
            Dim result = From row In mobj_DestTable_PaymentTypes.Rows.Cast(Of DataRow)() Where row.Item("CreditAccount").ToString = strCreditAccount Or row.Item("DebitAccount").ToString = strDebitAccount Select row
            Dim firstVersion = result.FirstOrDefault
            If firstVersion IsNot Nothing Then
                nvResult.Value1 = firstVersion.Item("PaymentTypeID")
                nvResult.Value2 = firstVersion.Item("PaymentType")
            Else
                nvResult.Value1 = 0
            End If
            ' Both a missing match and a matched PaymentTypeID of 0 fall back to ID 2 named
            ' "Check".
            If nvResult.Value1 = 0 Then
                nvResult.Value1 = 2
                nvResult.Value2 = "Check"
                Return nvResult
            Else
                Return nvResult
            End If
        Else
            ' When both accounts are empty, the method skips the lookup and returns the same ID 2
            ' "Check" default.
            nvResult.Value1 = 2
            nvResult.Value2 = "Check"
        End If
        Return nvResult
    End Function
    ''' <summary>
    ''' Looks a payment type up by its exact PaymentType text after trimming the input, so case and
    ''' inner spacing must match. It uses the same lazy load and the same ID 2 "Check" fallback for
    ''' blank names, missing rows or ID 0.
    ''' </summary>
    Public Overridable Function GetPaymentType(ByVal strPaymentTypeName As String) As WC_NameValueValue
        Dim nvResult As New WC_NameValueValue
        strPaymentTypeName = strPaymentTypeName.Trim
        If strPaymentTypeName <> String.Empty Then
            If mobj_DestTable_PaymentTypes.Rows.Count < 1 Then
                Dim adp As SqlDataAdapter = GetDestDataAdapter()
                adp.SelectCommand.CommandText = "select * from PaymentTypes"
                adp.Fill(mobj_DestTable_PaymentTypes)
            End If
            Dim result = From row In mobj_DestTable_PaymentTypes.Rows.Cast(Of DataRow)() Where row.Item("PaymentType").ToString = strPaymentTypeName Select row
            Dim firstVersion = result.FirstOrDefault
            If firstVersion IsNot Nothing Then
                nvResult.Value1 = firstVersion.Item("PaymentTypeID")
                nvResult.Value2 = firstVersion.Item("PaymentType")
            Else
                nvResult.Value1 = 0
            End If
            If nvResult.Value1 = 0 Then
                nvResult.Value1 = 2
                nvResult.Value2 = "Check"
                Return nvResult
            Else
                Return nvResult
            End If
        Else
            nvResult.Value1 = 2
            nvResult.Value2 = "Check"
        End If
        Return nvResult
    End Function
    ''' <summary>
    ''' Returns the trimmed GL description for a source transaction ID, or an empty string when none
    ''' is found.
    ''' </summary>
    Public Function GetPaymentNameFromTranID(ByVal intTranID As Integer) As String
        Dim strResult As String = String.Empty
        ' Loads the tran_ to glma join once into mobj_PaymentNameByTranID and reuses it on later
        ' calls. A transaction matches by either gl_acct or gl_cash, so it can produce several
        ' rows, and the first row in fill order decides the name.
        If mobj_PaymentNameByTranID.Rows.Count < 1 Then
            Dim adp As OleDbDataAdapter = GetSourceDataAdapter()
            adp.SelectCommand.CommandText = "select glma.gl_desc, tran_id from tran_ left outer join glma on tran_.gl_acct = glma.gl_acct or tran_.gl_cash = glma.gl_acct where gl_desc <> ''"
            adp.Fill(mobj_PaymentNameByTranID)
            adp.Dispose()
        End If
        ' IDs are compared as strings, so the tran_id column's text must equal the integer's text.
        Dim result = From row In mobj_PaymentNameByTranID.Rows.Cast(Of DataRow)() Where row.Item("tran_id").ToString = intTranID.ToString Select row.Item("gl_desc").ToString.Trim

        Dim firstVersion = result.FirstOrDefault
        If firstVersion IsNot Nothing Then
            strResult = firstVersion.ToString
        End If
        Return strResult
    End Function
    Private Function GetPaymentTypeBasisFromList(ByRef strDescription As String, ByRef lstKeywords As List(Of String)) As Boolean

        Return False
    End Function
    ''' <summary>
    ''' Returns the UserNum of the first user whose lower-cased Initials equal the argument, which
    ''' is compared as given, so an argument with capital letters never matches. The method reads
    ''' mobj_InitialsTable_Users without loading it.
    ''' </summary>
    Public Overridable Function GetUserNumFromInitials(ByVal strInitials) As Integer
        Dim intResult As Integer = 0
        Dim UserNumResult = From row In mobj_InitialsTable_Users.Rows.Cast(Of DataRow)() Where row("Initials").ToString().ToLower = strInitials Select row.Item("UserNum")

        Dim firstUserNum = UserNumResult.FirstOrDefault
        If firstUserNum IsNot Nothing Then
            ' A missing user or a UserNum that does not parse as an integer gives 0.
            Integer.TryParse(firstUserNum, intResult)
        End If
        Return intResult
    End Function
    Public Overridable Sub BuildUSCCAffCodeType()
        'USCC
        If CBool(GetConversionSettingFromEnum(ConversionSettingEnum.Include_USCC_As_Affiliations).Value) Then
            ' Runs only when the Include_USCC_As_Affiliations setting is on, and it adds the USCC
            ' code type only if no AffCodeType row named USCC exists yet.
            Dim da As SqlDataAdapter = GetDestDataAdapter()

            If da.SelectCommand.Connection.State <> ConnectionState.Open Then
                da.SelectCommand.Connection.Open()
            End If
            Dim strCommand As String = "select count(*) from AffCodeType a where a.AffCodeType = 'USCC'"
            da.SelectCommand.CommandText = strCommand
            Dim intCountOfUSCCType As Integer = CInt(da.SelectCommand.ExecuteScalar())
            If intCountOfUSCCType = 0 Then
                strCommand = "select max(AffCodeTypeID) from AffCodeType"
                da.SelectCommand.CommandText = strCommand
                ' The next ID is predicted as the current maximum plus one, for example 7 gives 8,
                ' and stored in mint_USCC_AffCodeTypeID before the insert runs. If the type
                ' already exists, this method leaves that field unchanged.
                mint_USCC_AffCodeTypeID = CInt(da.SelectCommand.ExecuteScalar()) + 1

                strCommand = "insert into AffCodeType (AffCodeType, Descr, ChangedBy) Values ('USCC', 'United States Chamber of Commerce Codes', 'wc conversion')"
                da.InsertCommand.CommandText = strCommand
                If da.InsertCommand.Connection.State <> ConnectionState.Open Then
                    da.InsertCommand.Connection.Open()
                End If
                ' If the insert affects no rows, an error is recorded and mint_USCC_AffCodeTypeID
                ' is reset to 0.
                If da.InsertCommand.ExecuteNonQuery < 1 Then
                    AddErrorMessage("Could not add USCC AffCodeType")
                    mint_USCC_AffCodeTypeID = 0
                End If
                ' The method closes both the insert and select connections if they are still open
                ' when it finishes.
                If da.InsertCommand.Connection.State <> ConnectionState.Closed Then
                    da.InsertCommand.Connection.Close()
                End If
            End If
            If da.SelectCommand.Connection.State <> ConnectionState.Closed Then
                da.SelectCommand.Connection.Close()
            End If
        End If

    End Sub


#End Region

#Region " Local Variables Referencing Table Variables"

#End Region

End Class
