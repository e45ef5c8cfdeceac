' Builds general-ledger journal entries and bank deposit records as eConnect XML and posts them to
' a Dynamics GP company database through the eConnect library. CreateGPJournalEntries groups
' transactions by calendar date. For each date it passes every line to AddGLLineItemNode, which
' appends XML to instance fields and, through AddBankDeposit, records net debits to checkbook
' accounts as deposits. CreateGLEntry then wraps that accumulated state into one document, sends
' it and resets the per-entry fields. Because the line XML, journal number and deposit rows live
' on the instance, all lines of one entry must be added before CreateGLEntry is called, and two
' entries must not be built at once. Separate helpers test the GP connection and list active GP
' accounts that are absent from the local Accounts table.
Option Explicit On

Imports System.Data.SqlClient

#Region "WC_MicrosoftDynamicsGP"
''' <summary>
''' This class has logic for interfacing to a Microsoft Dynmaics GP accounting system. 
''' </summary>
''' <remarks></remarks>
Public Class WC_MicrosoftDynamicsGP
    ''' <summary>
    ''' Set only by the constructor and passed to every eConnect call and to the GP account query.
    ''' </summary>
    Private mstr_MDGPConnectionString As String = ""
    ''' <summary>
    ''' When True, CreateGPJournalEntries writes the combined XML of all entries to a temp file and
    ''' opens it in Notepad.
    ''' </summary>
    Private mobl_ShowMDGPXML As Boolean = False
    ''' <summary>
    ''' Accumulates taGLTransactionLineInsert nodes for the entry being built; CreateGLEntry embeds
    ''' this text and then clears it.
    ''' </summary>
    Private mstr_MDGP_GLLineItems_XML As String = ""
    ''' <summary>
    ''' Running sum of every credit and debit amount passed to AddGLLineItemNode, written as the
    ''' batch control total CNTRLTOT.
    ''' </summary>
    Private mdbl_MDGP_GLLineItemBatchTotal As Double = 0.0R
    Private mint_MDGP_GLLineItemTransactionCount As Integer = 0
    ''' <summary>
    ''' Zero means no number has been fetched for the current entry yet; the first AddGLLineItemNode
    ''' call fetches one, and CreateGLEntry sets it back to zero after a send.
    ''' </summary>
    Private mint_MDGP_GLJournalEntryNumber As Integer = 0
    Private mobj_Accounts As New BelreNo.WC_AccountManager
    ''' <summary>
    ''' Counts deposits across every CreateGLEntry call on this instance. For batch B7, two deposits
    ''' in the first entry become B7_1 and B7_2, and the first deposit of the next entry becomes
    ''' B7_3.
    ''' </summary>
    Private mint_DepositNumberSuffix As Integer = 0
    ''' <summary>
    ''' Holds one row per account and calendar date of pending deposits; its columns are created on
    ''' the first AddBankDeposit call and its rows are cleared after a successful send.
    ''' </summary>
    Private mobj_MDGPBankDeposits As New DataTable

#Region "Properties"
    Public ReadOnly Property MDGPConnectionString() As String
        Get
            Return mstr_MDGPConnectionString

        End Get
    End Property
    Public Property ShowMDGPXML() As Boolean
        Get
            Return mobl_ShowMDGPXML
        End Get
        Set(ByVal value As Boolean)
            mobl_ShowMDGPXML = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Default constructor.  Every Belbenix class has a constructor that accepts a connection string. 
    ''' </summary>
    ''' <param name="MicrosoftDynamicsGPConnectionString"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal MicrosoftDynamicsGPConnectionString As String)
        ' This sets the culture of the calling thread, not just of this object, so later ToString,
        ' ToShortDateString and CDate calls produce and parse en-US text (dot decimals,
        ' month/day/year). Any other code that runs afterwards on the same thread is affected as
        ' well.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")


        mstr_MDGPConnectionString = MicrosoftDynamicsGPConnectionString
    End Sub
    ''' <summary>
    ''' Has the client bought MicrosoftDynamicsGP. 
    ''' </summary>
    ''' <returns>
    ''' Return TRUE if the client bought MicrosoftDynamicsGP; otherwise return FALSE. 
    ''' </returns>
    ''' <remarks></remarks>
    Public Function ClientUsesMicrosoftDynamicsGP() As Boolean
        Dim obj_AcctPkgMngr As New BelreNo.WC_AccountingPackageManager

        ' The decision is delegated entirely to WC_AccountingPackageManager; this class keeps no
        ' state for it.
        ClientUsesMicrosoftDynamicsGP = obj_AcctPkgMngr.UsesMicrosoftDynamicsGPAccountingPackage()


    End Function
    ''' <summary>
    ''' Probes the GP connection by asking eConnect for the next SOP number for STDINV and passing
    ''' that number straight back to RollBackSopNumber. It returns True on success; otherwise it
    ''' throws a plain Exception whose message depends on the kind of failure.
    ''' </summary>
    Public Function TestConnectToGP() As Boolean
        Dim obj_eConnect As Object
        Dim str_NextSopNumber As String

        Try
            Try
                ' This is a late-bound COM creation by ProgID; if this name is not registered, the
                ' catch below retries with the other ProgID.
                obj_eConnect = CreateObject("Microsoft.Dynamics.GP.eConnect.MiscRoutines.GetSopNumber")
                str_NextSopNumber = obj_eConnect.GetNextSopNumber(3, "STDINV", mstr_MDGPConnectionString)
                obj_eConnect.RollBackSopNumber(str_NextSopNumber, 3, "STDINV", mstr_MDGPConnectionString)


            Catch ex As Exception
                Try
                    obj_eConnect = CreateObject("Microsoft.Dynamics.GP.eConnect.GetSopNumber")
                    str_NextSopNumber = obj_eConnect.GetNextSopNumber(3, "STDINV", mstr_MDGPConnectionString)
                    obj_eConnect.RollBackSopNumber(str_NextSopNumber, 3, "STDINV", mstr_MDGPConnectionString)

                Catch exPrevious As Exception
                    ' Rethrowing the fallback's exception lets the outer handlers below convert
                    ' it.
                    Throw exPrevious

                End Try


            End Try

            TestConnectToGP = True


        Catch ex As Microsoft.Dynamics.GP.eConnect.eConnectException
            ' eConnect errors keep only their message.
            Throw New Exception(ex.Message)


        Catch ex As System.Data.SqlClient.SqlException
            Dim sb_Errors As String = ""
            ' A SqlException can carry several errors; each message goes on its own line so none
            ' is lost.
            For Each e As SqlError In ex.Errors
                sb_Errors += e.Message + ControlChars.NewLine
            Next

            Throw New Exception(sb_Errors)


        Catch ex As Exception
            ' Any other failure is reported with the innermost exception's full text, including
            ' its stack trace.
            Throw New Exception(ex.GetBaseException.ToString)


        End Try

    End Function
    ''' <summary>
    ''' Gets the next batch number from eConnect and converts the value to an Integer.
    ''' <para>Start IIS as application administrator so WcServerConnect will be able to write to the event log in the event of a problem.</para>
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetNextJournalEntryNumber() As Integer
        Dim str_NextJournalEntryNumber As String = ""
        GetNextJournalEntryNumber = 0

        Try

            Try
                Dim obj_eConnect As New Microsoft.Dynamics.GP.eConnect.GetNextDocNumbers
                ' Asks eConnect for the next GL journal entry number as text, passing the argument
                ' 1 and the GP connection string.
                str_NextJournalEntryNumber = obj_eConnect.GetNextGLJournalEntryNumber(1, mstr_MDGPConnectionString)

            Catch ex As Exception
                Throw ex

            End Try

            ' CInt throws if the returned text is not numeric, and the caller receives that
            ' exception unchanged.
            GetNextJournalEntryNumber = CInt(str_NextJournalEntryNumber)


        Catch ex As Exception
            Throw ex

        End Try
    End Function
    ''' <summary>
    ''' Adds DepositAmount to a running total keyed by account and calendar date, so several debit
    ''' lines into one checkbook account on one day become a single deposit. For example, 100 and
    ''' then 50 to the same account on the same day leave one row holding 150.
    ''' </summary>
    Private Sub AddBankDeposit(ByVal AccountNumber As String, ByVal DepositAmount As Double, ByVal DepositDate As Date)
        Dim row_Current As DataRow


        Try
            ' The table is built lazily; a column count of zero means this is the first deposit
            ' for this instance.
            If mobj_MDGPBankDeposits.Columns.Count = 0 Then
                Dim col_Account As New DataColumn("Account", GetType(String))
                Dim col_DepositAmount As New DataColumn("DepositAmount", GetType(Double))
                Dim col_CheckbookID As New DataColumn("CheckbookID", GetType(Integer))
                Dim col_MDGPCheckbookID As New DataColumn("MDGPCheckbookID", GetType(String))
                Dim col_DepositDate As New DataColumn("DepositDate", GetType(Date))

                mobj_MDGPBankDeposits.Columns.Add(col_Account)
                mobj_MDGPBankDeposits.Columns.Add(col_DepositAmount)
                mobj_MDGPBankDeposits.Columns.Add(col_CheckbookID)
                mobj_MDGPBankDeposits.Columns.Add(col_MDGPCheckbookID)
                mobj_MDGPBankDeposits.Columns.Add(col_DepositDate)

            End If

            Dim obl_Found As Boolean = False
            For Each row_Current In mobj_MDGPBankDeposits.Rows
                ' Accounts match ignoring case and surrounding spaces, and dates match after the
                ' ToShortDateString round trip drops the time, so 9 AM and 4 PM on one day share a
                ' row. Rows are added only when nothing matches, so at most one row can match
                ' here.
                If row_Current("Account").ToString.ToUpper.Trim = AccountNumber.ToUpper.Trim And CDate(CDate(row_Current("DepositDate")).ToShortDateString) = CDate(DepositDate.ToShortDateString) Then
                    row_Current("DepositAmount") = CDbl(row_Current("DepositAmount")) + DepositAmount
                    obl_Found = True


                End If

            Next

            If obl_Found = False Then
                Dim obj_CheckbookMngr As New BelreNo.WC_CheckBookManager
                ' A new account and date pair needs the local checkbook ID and its GP checkbook
                ' ID, both looked up through the manager classes.
                Dim int_CheckbookID As Integer = mobj_Accounts.GetCheckBookID(AccountNumber)
                Dim str_MDGPCheckbookID As String = obj_CheckbookMngr.GetMDGPCheckbookID(int_CheckbookID)


                ' A zero ID throws before any row is added, so the table keeps its previous state;
                ' the GP ID lookup above has already run by this point.
                If int_CheckbookID = 0 Then Throw New Exception("There is no CheckbookID for AccountNumber " + AccountNumber.ToUpper)


                row_Current = mobj_MDGPBankDeposits.NewRow
                row_Current("Account") = AccountNumber
                row_Current("DepositAmount") = DepositAmount
                row_Current("CheckbookID") = int_CheckbookID
                row_Current("MDGPCheckbookID") = str_MDGPCheckbookID
                row_Current("DepositDate") = DepositDate

                mobj_MDGPBankDeposits.Rows.Add(row_Current)


            End If

        Catch ex As Exception
            Throw ex

        End Try


    End Sub
    ''' <summary>
    ''' Creates a taGLTransactionLineInsert XML node to add to a GL entry.
    ''' </summary>
    ''' <param name="AccountNumber"></param>
    ''' <param name="DebitAmount"></param>
    ''' <param name="CreditAmount"></param>
    ''' <param name="Description"></param>
    ''' <remarks></remarks>
    Public Sub AddGLLineItemNode(ByVal AccountNumber As String, ByVal BatchNumber As String, ByVal DebitAmount As Double, ByVal CreditAmount As Double, ByVal Description As String, ByVal ApplyDate As Date)

        Try
            ' The number is fetched only on the first line of an entry, so every line of that
            ' entry shares it.
            If mint_MDGP_GLJournalEntryNumber = 0 Then
                mint_MDGP_GLJournalEntryNumber = GetNextJournalEntryNumber()
            End If


            Dim sb_LineItem As New Text.StringBuilder
            ' One call can emit up to two line nodes, a credit line and a debit line, and skips
            ' whichever amount is zero; a call with both amounts zero adds no XML.
            If CreditAmount <> 0.0R Then
                sb_LineItem.Append("<taGLTransactionLineInsert>")
                sb_LineItem.Append("<BACHNUMB>" + BatchNumber + "</BACHNUMB>")
                sb_LineItem.Append("<JRNENTRY>" + mint_MDGP_GLJournalEntryNumber.ToString + "</JRNENTRY> ")
                sb_LineItem.Append("<ACTINDX>0</ACTINDX>")
                ' The amount is formatted by ToString under the en-US culture set in the
                ' constructor, giving a dot decimal separator.
                sb_LineItem.Append("<CRDTAMNT>" + CreditAmount.ToString + "</CRDTAMNT> ")
                sb_LineItem.Append("<DEBITAMT>0</DEBITAMT> ")
                sb_LineItem.Append("<ACTNUMST>" + AccountNumber + "</ACTNUMST> ")
                sb_LineItem.Append("<DSCRIPTN>" + Description + "</DSCRIPTN> ")
                sb_LineItem.Append("</taGLTransactionLineInsert>")

            End If


            If DebitAmount <> 0 Then
                sb_LineItem.Append("<taGLTransactionLineInsert>")
                sb_LineItem.Append("<BACHNUMB>" + BatchNumber + "</BACHNUMB>")
                sb_LineItem.Append("<JRNENTRY>" + mint_MDGP_GLJournalEntryNumber.ToString + "</JRNENTRY> ")
                sb_LineItem.Append("<ACTINDX>0</ACTINDX>")
                sb_LineItem.Append("<CRDTAMNT>0</CRDTAMNT> ")
                sb_LineItem.Append("<DEBITAMT>" + DebitAmount.ToString + "</DEBITAMT> ")
                sb_LineItem.Append("<ACTNUMST>" + AccountNumber + "</ACTNUMST> ")
                sb_LineItem.Append("<DSCRIPTN>" + Description + "</DSCRIPTN> ")
                sb_LineItem.Append("</taGLTransactionLineInsert>")

            End If

            ' The count rises once per call, whether zero, one or two nodes were written. Both
            ' sides add to the same batch total: credit 40 with debit 0 adds 40.
            mint_MDGP_GLLineItemTransactionCount += 1
            mdbl_MDGP_GLLineItemBatchTotal = mdbl_MDGP_GLLineItemBatchTotal + CreditAmount + DebitAmount
            mstr_MDGP_GLLineItems_XML = mstr_MDGP_GLLineItems_XML & sb_LineItem.ToString

            ' Only checkbook accounts produce deposits, and only for a net debit. A debit of 200
            ' with no credit records a 200 deposit, while a credit-only line gives a negative net
            ' and is not recorded.
            If mobj_Accounts.IsAccountNumberAssociatedWithACheckbookRecord(AccountNumber) Then
                Dim dbl_BankDepositAmount As Double = DebitAmount - CreditAmount
                If dbl_BankDepositAmount > 0 Then
                    AddBankDeposit(AccountNumber, dbl_BankDepositAmount, ApplyDate)

                End If

            End If

        Catch ex As Exception
            Throw ex

        End Try

    End Sub
    ''' <summary>
    ''' Finalize the creation of an eConnect xml GL entry and send it to eConnect. 
    ''' </summary>
    ''' <param name="Description">The GL Entry header description.</param>
    ''' <remarks></remarks>
    Public Function CreateGLEntry(ByVal BatchNumber As String, ByVal Description As String, ByVal ApplyDate As Date) As String
        Dim str_Result As String = ""

        Try
            Dim sb_GLEntry As New Text.StringBuilder
            Dim str_Quote As String = """"

            ' The document is laid out as the accumulated line items, a transaction header
            ' carrying the same journal number, the batch header with the running control total,
            ' and then an optional deposits section.
            sb_GLEntry.Append("<eConnect xmlns:dt=" + str_Quote + "urn:schemas-microsoft-com:datatypes" + str_Quote + ">")
            sb_GLEntry.Append("<GLTransactionType>")
            sb_GLEntry.Append("<taGLTransactionLineInsert_Items>")
            sb_GLEntry.Append(mstr_MDGP_GLLineItems_XML)
            sb_GLEntry.Append("</taGLTransactionLineInsert_Items>")
            sb_GLEntry.Append("<taGLTransactionHeaderInsert>")
            sb_GLEntry.Append("<BACHNUMB>" + BatchNumber + "</BACHNUMB> ")
            sb_GLEntry.Append("<JRNENTRY>" + mint_MDGP_GLJournalEntryNumber.ToString + "</JRNENTRY> ")
            sb_GLEntry.Append("<REFRENCE>" + "SyvaTix Batch " + BatchNumber + "</REFRENCE> ")
            ' The short date follows the en-US culture set in the constructor, giving
            ' month/day/year.
            sb_GLEntry.Append("<TRXDATE>" + ApplyDate.ToShortDateString + "</TRXDATE> ")
            sb_GLEntry.Append("<RVRSNGDT>1900-01-01</RVRSNGDT> ")
            sb_GLEntry.Append("<TRXTYPE>0</TRXTYPE> ")
            sb_GLEntry.Append("</taGLTransactionHeaderInsert>")
            sb_GLEntry.Append("<taCreateUpdateBatchHeaderRcd>")
            sb_GLEntry.Append("<BACHNUMB>" + BatchNumber + "</BACHNUMB>")
            sb_GLEntry.Append("<BCHCOMNT>" + Description + "</BCHCOMNT>")
            sb_GLEntry.Append("<SERIES>2</SERIES>")
            sb_GLEntry.Append("<BCHSOURC>GL_Normal</BCHSOURC>")
            sb_GLEntry.Append("<DOCAMT>0.00</DOCAMT>")
            sb_GLEntry.Append("<ORIGIN>1</ORIGIN> ")
            sb_GLEntry.Append("<NUMOFTRX>0</NUMOFTRX>")
            ' CNTRLTOT is the sum built up in AddGLLineItemNode, formatted with the thread
            ' culture.
            sb_GLEntry.Append("<CNTRLTOT>" + mdbl_MDGP_GLLineItemBatchTotal.ToString + "</CNTRLTOT>")
            sb_GLEntry.Append("<CNTRLTRX>1</CNTRLTRX> ")
            sb_GLEntry.Append("</taCreateUpdateBatchHeaderRcd>")
            sb_GLEntry.Append("</GLTransactionType>")
            ' create an XML node for each DataRow that represents a bank deposit.
            If mobj_MDGPBankDeposits.Rows.Count > 0 Then

                sb_GLEntry.Append("<BRBankDepositsType>")

                Dim row_Current As DataRow

                ' One taBRBankDepositsHeader is written per deposit row; DEPDATE is the stored
                ' Date converted with ToString, so it also carries the time part.
                For Each row_Current In mobj_MDGPBankDeposits.Rows
                    ' The suffix is incremented before use, so numbering starts at 1.
                    mint_DepositNumberSuffix += 1
                    sb_GLEntry.Append("<taBRBankDepositsHeader>")
                    sb_GLEntry.Append("<Option>1</Option> ")
                    sb_GLEntry.Append("<DEPTYPE>2</DEPTYPE> ")
                    sb_GLEntry.Append("<DEPDATE>" + row_Current("DepositDate").ToString + "</DEPDATE>")
                    sb_GLEntry.Append("<GLPOSTDT /> ")
                    sb_GLEntry.Append("<CHEKBKID>" + row_Current("MDGPCheckbookID").ToString + "</CHEKBKID> ")
                    sb_GLEntry.Append("<depositnumber>" + BatchNumber + "_" + mint_DepositNumberSuffix.ToString + "</depositnumber> ")
                    sb_GLEntry.Append("<DSCRIPTN>" + Description + "</DSCRIPTN>")
                    sb_GLEntry.Append("<DepAmt>" + row_Current("DepositAmount").ToString + "</DepAmt> ")
                    sb_GLEntry.Append("</taBRBankDepositsHeader>")

                Next

                sb_GLEntry.Append("</BRBankDepositsType>")


            End If

            sb_GLEntry.Append("</eConnect>")

            str_Result = sb_GLEntry.ToString
            ' The line XML is cleared before sending, so a failed send leaves no lines for the
            ' next entry; the journal number and deposit rows are reset only after a successful
            ' send below.
            mstr_MDGP_GLLineItems_XML = ""

            ' Declaring the object As Object makes the calls below late-bound, so one call site
            ' can try both the four-argument and the five-argument form of eConnect_EntryPoint.
            Dim obj_eConnect As Object = New Microsoft.Dynamics.GP.eConnect.eConnectMethods

            Try
                obj_eConnect.eConnect_EntryPoint(mstr_MDGPConnectionString, Microsoft.Dynamics.GP.eConnect.EnumTypes.ConnectionStringType.SqlClient, str_Result, Microsoft.Dynamics.GP.eConnect.EnumTypes.SchemaValidationType.None)

            Catch ex As Exception
                Try
                    ' The retry adds an empty string argument; if it also fails, that exception
                    ' reaches the outer handler.
                    obj_eConnect.eConnect_EntryPoint(mstr_MDGPConnectionString, Microsoft.Dynamics.GP.eConnect.EnumTypes.ConnectionStringType.SqlClient, str_Result, Microsoft.Dynamics.GP.eConnect.EnumTypes.SchemaValidationType.None, "")

                Catch ex2 As Exception
                    Throw ex2

                End Try

            End Try

            mint_MDGP_GLJournalEntryNumber = 0
            mobj_MDGPBankDeposits.Rows.Clear()


        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception that carries the innermost exception's
            ' full text.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

        ' Returns the XML that was sent, which CreateGPJournalEntries collects for the optional
        ' Notepad view.
        Return str_Result
    End Function
    ''' Purpose:	Get a list of all Microsoft Dynamics GP accounts that are not in Belbenix.
    ''' Inputs:		There are no inputs for this function.
    ''' Returns:	A Data Set with all Microsoft Dynamics GP accounts that are not in Belbenix.
    Public Function GetMicrosoftDynamicsGPAccountsNotInSyvaTix() As DataTable
        ' The result table has Account and Descr columns; it comes back empty when every active GP
        ' account also exists locally.
        Dim dt_MDGPAccountsNotInBelbenix As New DataTable("Accounts")
        ' the following two lines are the only way I've found to add child data columns to a datatable object. 
        Dim col_Account As New DataColumn("Account", GetType(String))
        Dim col_Descr As New DataColumn("Descr", GetType(String))

        dt_MDGPAccountsNotInBelbenix.Columns.Add(col_Account)
        dt_MDGPAccountsNotInBelbenix.Columns.Add(col_Descr)


        Try
            Dim obj_Data As BelreNo.WC_Data = New BelreNo.WC_Data("")
            Dim dt_Belbenix As New DataTable
            Dim dt_MDGP As New DataTable

            ' Every local account number is loaded into memory first.
            obj_Data.GetDataAdapter("Select AccountNum From Accounts Order By AccountNum", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_Belbenix)
            obj_Data.Dispose()

            ' Filter by ACTIVE so that only active MDGP accounts are shown
            Dim obj_MDGPData = New BelreNo.WC_Data(mstr_MDGPConnectionString)
            ' Only rows whose Active column is 'YES' are read, and Distinct drops repeated number
            ' and description pairs.
            obj_MDGPData.GetDataAdapter("Select Distinct [Account Number], [Account Description] From Accounts Where Active = 'YES' Order By [Account Number]", Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_MDGP)
            obj_MDGPData.Dispose()

            Dim row_MDGPAccount As DataRow
            For Each row_MDGPAccount In dt_MDGP.Rows
                Dim row_BelbenixAccount As DataRow
                Dim obl_Found As Boolean = False

                For Each row_BelbenixAccount In dt_Belbenix.Rows
                    ' Each GP account is compared with every local row, trimmed and upper-cased on
                    ' both sides, so ' 1000-aa ' matches '1000-AA'. The cost grows with the
                    ' product of the two row counts.
                    If row_MDGPAccount("Account Number").ToString.Trim.ToUpper = row_BelbenixAccount("AccountNum").ToString.Trim.ToUpper Then
                        obl_Found = True


                    End If
                Next

                If obl_Found = False Then

                    Dim row_Account As DataRow = dt_MDGPAccountsNotInBelbenix.NewRow
                    ' The stored values are trimmed.
                    row_Account("Account") = row_MDGPAccount("Account Number").ToString.Trim
                    row_Account("Descr") = row_MDGPAccount("Account Description").ToString.Trim

                    dt_MDGPAccountsNotInBelbenix.Rows.Add(row_Account)


                End If


            Next


        Catch ex As Exception
            Throw ex

        End Try

        Return dt_MDGPAccountsNotInBelbenix
    End Function


    ''' Function:	CreateGPJournalEntries
    ''' Purpose:	This function creates multiple GP journal entries - one for each applicable date.
    ''' Inputs:		Transactions: All transactions for the batch.  BatchNumber: The batch number.
    ''' Returns:	NA
    ''' History:	1/16/2009:  Written.  
    Public Sub CreateGPJournalEntries(ByVal SummaryTransactions As List(Of WelviNo.WC_Transaction), ByVal BatchNumber As String)

        Try
            ' Collects the distinct calendar dates of the transactions.
            Dim al_BatchApplyDates As New ArrayList

            For Each trans_current As WelviNo.WC_Transaction In SummaryTransactions
                ' The ToShortDateString and CDate round trip drops the time, so 10 AM and 3 PM on
                ' one day count as one date; IndexOf compares the boxed Date values by equality.
                If al_BatchApplyDates.IndexOf(CDate(trans_current.ApplyDate.ToShortDateString)) < 0 Then

                    al_BatchApplyDates.Add(CDate(trans_current.ApplyDate.ToShortDateString))


                End If
            Next

            Dim str_GPXML As String = ""

            ' Sorting makes the entries go out in ascending date order. For example, transactions
            ' on day 2 and on day 1 at two different times produce two entries, with day 1 sent
            ' first.
            al_BatchApplyDates.Sort()
            ' Create a separate journal entry for each unique date.
            For Each dt_Current As Date In al_BatchApplyDates

                Dim dt_JournalEntryDate As Date = Date.Today
                Dim dbl_CreditAmount As Double = 0.0R
                Dim dbl_DebitAmount As Double = 0.0R
                Dim str_Account As String = "XYZABC"
                Dim str_BatchNumber As String = BatchNumber
                Dim str_Description As String = "SyvaTix Export Batch " + str_BatchNumber
                Dim dt_BatchApplyDate As Date = Date.Today

                For Each trans_current As WelviNo.WC_Transaction In SummaryTransactions
                    ' The whole list is scanned once per date, so each transaction lands in the
                    ' entry for its own date.
                    If dt_Current = CDate(trans_current.ApplyDate.ToShortDateString) Then
                        dt_JournalEntryDate = CDate(trans_current.ApplyDate.ToShortDateString)
                        ' Amounts are rounded to two decimals before they reach the XML and the
                        ' running totals.
                        dbl_CreditAmount = Math.Round(trans_current.CreditAmount, 2)
                        dbl_DebitAmount = Math.Round(trans_current.DebitAmount, 2)
                        str_Account = trans_current.Account

                        AddGLLineItemNode(AccountNumber:=str_Account, BatchNumber:=str_BatchNumber, DebitAmount:=dbl_DebitAmount, CreditAmount:=dbl_CreditAmount, Description:=str_Description, ApplyDate:=dt_JournalEntryDate)

                    End If
                Next

                ' Each date is sent as its own GL entry under the same batch number, and the
                ' returned XML texts are joined with three line breaks between them. An empty list
                ' sends nothing and leaves the text empty.
                str_GPXML += vbCrLf + vbCrLf + vbCrLf + CreateGLEntry(BatchNumber:=str_BatchNumber, Description:=str_Description, ApplyDate:=dt_JournalEntryDate)

            Next

            If mobl_ShowMDGPXML Then
                ' The same file name is reused, so each run overwrites the previous dump.
                Dim str_File As String = System.IO.Path.GetTempPath + "\MDGP_eConnect.xml"

                My.Computer.FileSystem.WriteAllText(str_File, str_GPXML, False)
                ' Notepad is started without waiting for it to close.
                System.Diagnostics.Process.Start("notepad.exe", """" + str_File + """")


            End If


        Catch ex As Exception
            Throw ex

        End Try

    End Sub

End Class
#End Region
