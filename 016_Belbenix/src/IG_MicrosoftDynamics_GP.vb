' Posts general ledger activity to Microsoft Dynamics GP through eConnect, and compares account
' lists between the local database and GP. A caller constructs it with the GP connection string,
' calls AddGLLineItemNode once per debit or credit line, then calls CreateGLEntry. Between those
' calls, instance fields hold the reserved journal entry number, the buffered line-item XML, the
' batch control total and a table of bank deposits merged by account and day. CreateGLEntry wraps
' the buffered lines in a transaction header and batch header, appends one bank deposit per merged
' row, submits the document and returns it. Other methods test the GP connection, reserve journal
' numbers and list active GP accounts that are missing locally.
Imports BelreNo
Imports System.Threading
Imports System.Globalization
Imports Belbenix.GP_Map
Imports System.Text
Imports Microsoft.Dynamics.GP.eConnect
Imports System.Data.SqlClient

Public Class IG_MicrosoftDynamics_GP

    ''' <summary>
    ''' Set once by the constructor and used for every GP number request, GP query and eConnect
    ''' submission.
    ''' </summary>
    Dim mstr_MDGPConnectionString As String = ""
    ''' <summary>
    ''' Concatenated taGLTransactionLineInsert nodes waiting for CreateGLEntry, which embeds them
    ''' and then empties this buffer.
    ''' </summary>
    Dim mstr_MDGP_GLLineItems_XML As String = ""
    ''' <summary>
    ''' Sum of every credit and debit passed in; CreateGLEntry writes it as the batch control total
    ''' and does not reset it, so it keeps growing across entries on the same instance.
    ''' </summary>
    Dim mdbl_MDGP_GLLineItemBatchTotal As Double = 0
    Dim mint_MDGP_GLLineItemTransactionCount As Integer = 0
    ''' <summary>
    ''' 0 means no number is reserved; AddGLLineItemNode reserves one on demand and CreateGLEntry
    ''' sets it back to 0 after submitting, so the next entry gets a fresh number.
    ''' </summary>
    Dim mint_MDGP_GLJournalEntryNumber As Integer = 0
    Dim mobj_Accounts As New IG_Accounts
    ''' <summary>
    ''' Counts deposits across every CreateGLEntry call on this instance, producing deposit numbers
    ''' such as Batch_1, Batch_2 that do not repeat within it.
    ''' </summary>
    Dim mint_DepositNumberSuffix As Integer = 0
    ''' <summary>
    ''' Deposit rows merged by account and calendar day; AddBankDeposit creates the columns on first
    ''' use.
    ''' </summary>
    Dim mobj_MDGPBankDeposits As New DataTable

    Public ReadOnly Property MDGPConnectionString As String
        Get
            Return mstr_MDGPConnectionString
        End Get
    End Property

    Public Sub New(ByVal MicrosoftDynamicsGPConnectionString As String)
        ' The en-US culture set here on the calling thread decides how doubles and dates are later
        ' written into the XML, for example 1234.5 as 1234.5 and a short date as M/d/yyyy.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        mstr_MDGPConnectionString = MicrosoftDynamicsGPConnectionString
    End Sub

    ''' <summary>
    ''' Answers from the local accounting-package setting, not from the GP connection string.
    ''' </summary>
    Public Function ClientUsesMicrosoftDynamicsGP() As Boolean
        Dim obj_AccountingPackage As New IG_AccountingPackages()

        Return obj_AccountingPackage.UsesMicrosoftDynamicsGPAccountingPackage()
    End Function

    ''' <summary>
    ''' Reserves the next SOP number and immediately rolls it back, so a successful round trip
    ''' proves the connection without consuming a number. The method either returns True or throws,
    ''' and each failure is rethrown as a plain Exception.
    ''' </summary>
    Public Function TestConnectToGP() As Boolean
        Dim blnSucceeded As Boolean = False
        Try
            Dim objMiscRoutines As New MiscRoutines.GetSopNumber()
            Dim strDocNumber As String = objMiscRoutines.GetNextSopNumber(3, "STDINV", Me.mstr_MDGPConnectionString)
            objMiscRoutines.RollBackSopNumber(strDocNumber, 3, "STDINV", Me.mstr_MDGPConnectionString)
            blnSucceeded = True
        Catch vExpCtException As eConnectException
            Throw (New Exception(vExpCtException.Message))
        Catch sqlEx As SqlException
            Dim strErrors As String = ""
            ' Every SqlError message is kept, one per line; two errors A and B become "A" CRLF "B"
            ' CRLF.
            For Each objSqlError As SqlError In sqlEx.Errors
                strErrors += objSqlError.Message & vbCrLf
            Next
            Throw (New Exception(strErrors))
        Catch vexp As Exception
            Throw (New Exception(vexp.GetBaseException.ToString))
        End Try
        Return blnSucceeded
    End Function

    ''' <summary>
    ''' Reserves the number on the GP side with the Increment option; the returned text must parse
    ''' as an integer, otherwise CInt throws and the exception is rethrown.
    ''' </summary>
    Public Function GetNextJournalEntryNumber() As Integer
        Dim intJournalEntryNumber As Integer = 0
        Dim objDoc As MiscRoutines.GetNextDocNumbers
        Dim strJournalEntryNumber As String
        Try
            objDoc = New MiscRoutines.GetNextDocNumbers
            'get the next journal entry number
            strJournalEntryNumber = objDoc.GetNextGLJournalEntryNumber(MiscRoutines.GetNextDocNumbers.IncrementDecrement.Increment, Me.mstr_MDGPConnectionString)

            intJournalEntryNumber = CInt(strJournalEntryNumber)
        Catch vExp As Exception
            Throw vExp
        End Try
        Return intJournalEntryNumber
    End Function

    Private Sub AddBankDeposit(ByVal AccountNumber As String, ByVal DepositAmount As Double, ByVal DepositDate As DateTime)
        Try
            ' The schema is built on the first deposit, so the table stays columnless until
            ' something is added.
            If Me.mobj_MDGPBankDeposits.Columns.Count = 0 Then
                Dim c As New DataColumn("Account", GetType(System.String))
                Dim c1 As New DataColumn("DepositAmount", GetType(System.Double))
                Dim c2 As New DataColumn("CheckbookID", GetType(System.Int32))
                Dim c3 As New DataColumn("MDGPCheckbookID", GetType(System.String))
                Dim c4 As New DataColumn("DepositDate", GetType(System.DateTime))

                Me.mobj_MDGPBankDeposits.Columns.Add(c)
                Me.mobj_MDGPBankDeposits.Columns.Add(c1)
                Me.mobj_MDGPBankDeposits.Columns.Add(c2)
                Me.mobj_MDGPBankDeposits.Columns.Add(c3)
                Me.mobj_MDGPBankDeposits.Columns.Add(c4)
            End If

            Dim blnAccountWithinSet As Boolean = False
            Dim objRow As DataRow
            For Each objRow In Me.mobj_MDGPBankDeposits.Rows
                ' Matching ignores case and surrounding spaces in the account, and ignores time of
                ' day because both dates are reduced to short-date text and parsed back. For
                ' example, 100 at 9:00 and 50 at 15:30 on the same day for account 1000-00 leave
                ' one row holding 150.
                If objRow.Item("Account").ToString.ToUpper.Trim = AccountNumber.ToUpper.Trim And CDate(CDate(objRow.Item("DepositDate")).ToShortDateString) = CDate(DepositDate.ToShortDateString) Then
                    objRow.Item("DepositAmount") = CDbl(objRow.Item("DepositAmount")) + DepositAmount
                    blnAccountWithinSet = True
                End If
            Next

            ' A new account/day pair needs the local checkbook ID and its GP checkbook ID. An ID
            ' of 0 aborts with an exception that leaves AddGLLineItemNode after that line's XML
            ' and totals were already recorded.
            If Not blnAccountWithinSet Then
                Dim objMDGPCheckbook As New IG_Checkbooks
                Dim intCheckbookID As Integer = Me.mobj_Accounts.GetCheckBookID(AccountNumber)
                Dim strMDGPCheckbookID As String = objMDGPCheckbook.GetMDGPCheckbookID(intCheckbookID)

                If intCheckbookID = 0 Then
                    Throw New Exception("There is no CheckbookID for AccountNumber " & AccountNumber.ToUpper)
                End If

                Dim drowNewRow As DataRow = Me.mobj_MDGPBankDeposits.NewRow

                drowNewRow.Item("Account") = AccountNumber
                drowNewRow.Item("DepositAmount") = DepositAmount
                drowNewRow.Item("CheckbookID") = intCheckbookID
                drowNewRow.Item("MDGPCheckbookID") = strMDGPCheckbookID
                drowNewRow.Item("DepositDate") = DepositDate

                Me.mobj_MDGPBankDeposits.Rows.Add(drowNewRow)
            End If
        Catch vexp As Exception
            Throw (vexp)
        End Try
    End Sub

    Public Sub AddGLLineItemNode(ByVal AccountNumber As String, ByVal BatchNumber As String, _
                        ByVal DebitAmount As Double, ByVal CreditAmount As Double, _
                        ByVal Description As String, ByVal ApplyDate As DateTime)
        Try
            'get the next journal entry number and set it
            If Me.mint_MDGP_GLJournalEntryNumber = 0 Then
                Me.mint_MDGP_GLJournalEntryNumber = Me.GetNextJournalEntryNumber()
            End If

            'create the Microsoft Dynamics GP GL line item nodes for the GL account

            Dim objGL_LineItems As New StringBuilder()

            ' A line with both amounts nonzero emits two nodes, credit first and then debit; a
            ' line with both amounts zero emits none but still increments the transaction count.
            If Not CreditAmount = 0 Then
                objGL_LineItems.Append("<taGLTransactionLineInsert>")
                objGL_LineItems.Append("<BACHNUMB>" & BatchNumber & "</BACHNUMB>")
                objGL_LineItems.Append("<JRNENTRY>" & Me.mint_MDGP_GLJournalEntryNumber.ToString & "</JRNENTRY> ")
                objGL_LineItems.Append("<ACTINDX>0</ACTINDX>")
                objGL_LineItems.Append("<CRDTAMNT>" & CreditAmount.ToString & "</CRDTAMNT> ")
                objGL_LineItems.Append("<DEBITAMT>0</DEBITAMT> ")
                objGL_LineItems.Append("<ACTNUMST>" & AccountNumber & "</ACTNUMST> ")
                objGL_LineItems.Append("<DSCRIPTN>" & Description & "</DSCRIPTN> ")
                objGL_LineItems.Append("</taGLTransactionLineInsert>")
            End If

            If Not DebitAmount = 0 Then
                objGL_LineItems.Append("<taGLTransactionLineInsert>")
                objGL_LineItems.Append("<BACHNUMB>" & BatchNumber & "</BACHNUMB>")
                objGL_LineItems.Append("<JRNENTRY>" & Me.mint_MDGP_GLJournalEntryNumber.ToString & "</JRNENTRY> ")
                objGL_LineItems.Append("<ACTINDX>0</ACTINDX>")
                objGL_LineItems.Append("<CRDTAMNT>0</CRDTAMNT> ")
                objGL_LineItems.Append("<DEBITAMT>" & DebitAmount.ToString & "</DEBITAMT> ")
                objGL_LineItems.Append("<ACTNUMST>" & AccountNumber & "</ACTNUMST> ")
                objGL_LineItems.Append("<DSCRIPTN>" & Description & "</DSCRIPTN> ")
                objGL_LineItems.Append("</taGLTransactionLineInsert>")
            End If

            Me.mint_MDGP_GLLineItemTransactionCount += 1
            ' Example: debit 200 with credit 50 adds 250 to the control total, not the net 150.
            Me.mdbl_MDGP_GLLineItemBatchTotal += CreditAmount + DebitAmount
            Me.mstr_MDGP_GLLineItems_XML += objGL_LineItems.ToString()

            ' Only accounts tied to a checkbook feed deposits, and only with their net inflow:
            ' debit 200 and credit 50 record a deposit of 150, while a net credit records nothing.
            If Me.mobj_Accounts.IsAccountNumberAssociatedWithACheckbookRecord(AccountNumber) Then
                Dim dblCashDeposit As Double = DebitAmount - CreditAmount
                If dblCashDeposit > 0 Then
                    Me.AddBankDeposit(AccountNumber, dblCashDeposit, ApplyDate)
                End If
            End If
        Catch vexp As Exception
            Throw (vexp)
        End Try
    End Sub

    ''' <summary>
    ''' Must follow at least one AddGLLineItemNode, because the header reuses that reserved journal
    ''' number. Returns the XML that was submitted; on any failure it throws instead.
    ''' </summary>
    Public Function CreateGLEntry(ByVal BatchNumber As String, ByVal Description As String, ByVal ApplyDate As DateTime) As String
        Dim strConnectXML As String = ""

        Try
            Dim objXMLBuilder As New StringBuilder()
            Dim strQuote As String = Chr(34)
            objXMLBuilder.Append("<eConnect xmlns:dt=" & strQuote & "urn:schemas-microsoft-com:datatypes" & strQuote & ">")

            objXMLBuilder.Append("<GLTransactionType>")
            objXMLBuilder.Append("<taGLTransactionLineInsert_Items>")
            objXMLBuilder.Append(Me.mstr_MDGP_GLLineItems_XML)
            objXMLBuilder.Append("</taGLTransactionLineInsert_Items>")
            objXMLBuilder.Append("<taGLTransactionHeaderInsert>")
            objXMLBuilder.Append("<BACHNUMB>" & BatchNumber & "</BACHNUMB> ")
            objXMLBuilder.Append("<JRNENTRY>" & Me.mint_MDGP_GLJournalEntryNumber.ToString & "</JRNENTRY> ")
            objXMLBuilder.Append("<REFRENCE>SyvaTix Batch " & BatchNumber & "</REFRENCE> ")
            ' TRXDATE uses the current thread's short date format, which is en-US on the thread
            ' the constructor set.
            objXMLBuilder.Append("<TRXDATE>" & ApplyDate.ToShortDateString() & "</TRXDATE> ")
            objXMLBuilder.Append("<RVRSNGDT>1900-01-01</RVRSNGDT> ")
            objXMLBuilder.Append("<TRXTYPE>0</TRXTYPE> ")
            objXMLBuilder.Append("</taGLTransactionHeaderInsert>")
            objXMLBuilder.Append("<taCreateUpdateBatchHeaderRcd>")
            objXMLBuilder.Append("<BACHNUMB>" & BatchNumber & "</BACHNUMB>")
            objXMLBuilder.Append("<BCHCOMNT>" & Description & "</BCHCOMNT>")
            objXMLBuilder.Append("<SERIES>2</SERIES>") 'Series enumeration; 2 = General Ledger
            objXMLBuilder.Append("<BCHSOURC>GL_Normal</BCHSOURC>")
            objXMLBuilder.Append("<DOCAMT>0.00</DOCAMT>")
            objXMLBuilder.Append("<ORIGIN>1</ORIGIN> ")
            objXMLBuilder.Append("<NUMOFTRX>0</NUMOFTRX>")
            ' CNTRLTOT is the running debit-plus-credit total; under en-US a total of 250.5 is
            ' written as 250.5.
            objXMLBuilder.Append("<CNTRLTOT>" & Me.mdbl_MDGP_GLLineItemBatchTotal.ToString & "</CNTRLTOT>")
            objXMLBuilder.Append("<CNTRLTRX>1</CNTRLTRX> ")
            objXMLBuilder.Append("</taCreateUpdateBatchHeaderRcd>")
            objXMLBuilder.Append("</GLTransactionType>")

            If Me.mobj_MDGPBankDeposits.Rows.Count > 0 Then
                objXMLBuilder.Append("<BRBankDepositsType>")

                Dim objDataRow As DataRow
                For Each objDataRow In Me.mobj_MDGPBankDeposits.Rows

                    ' The suffix is incremented before use, so the first deposit on a fresh
                    ' instance is numbered BatchNumber_1.
                    Me.mint_DepositNumberSuffix += 1

                    objXMLBuilder.Append("<taBRBankDepositsHeader>")
                    objXMLBuilder.Append("<Option>1</Option> ")
                    objXMLBuilder.Append("<DEPTYPE>2</DEPTYPE> ") '2= General Ledger (gl)
                    ' DepositDate goes through DateTime.ToString, so it carries the time as well
                    ' as the date in the current culture's format.
                    objXMLBuilder.Append("<DEPDATE>" & objDataRow.Item("DepositDate").ToString & "</DEPDATE>")
                    objXMLBuilder.Append("<GLPOSTDT /> ")
                    objXMLBuilder.Append("<CHEKBKID>" & objDataRow.Item("MDGPCheckbookID").ToString & "</CHEKBKID> ")
                    objXMLBuilder.Append("<depositnumber>" & BatchNumber & "_" & Me.mint_DepositNumberSuffix.ToString & "</depositnumber> ")
                    objXMLBuilder.Append("<DSCRIPTN>" & Description & "</DSCRIPTN>")
                    objXMLBuilder.Append("<DepAmt>" & objDataRow.Item("DepositAmount").ToString & "</DepAmt> ")
                    objXMLBuilder.Append("</taBRBankDepositsHeader>")
                Next

                objXMLBuilder.Append("</BRBankDepositsType>")
            End If

            objXMLBuilder.Append("</eConnect>")

            strConnectXML = objXMLBuilder.ToString

            'reset this buffer since it has been written to the eConnect xml
            Me.mstr_MDGP_GLLineItems_XML = ""

            Dim objInsertToAP As New eConnectMethods
            ' Submits with schema validation turned off; any exception raised here is rewrapped by
            ' the Catch below with the full text of its base exception.
            Dim blnSuccess As Boolean = objInsertToAP.eConnect_EntryPoint(mstr_MDGPConnectionString, EnumTypes.ConnectionStringType.SqlClient, _
                                      strConnectXML, EnumTypes.SchemaValidationType.None, "")

            Me.mint_MDGP_GLJournalEntryNumber = 0
        Catch vExp As Exception
            Throw New Exception(vExp.GetBaseException.ToString)
        End Try
        Return strConnectXML
    End Function

    Public Function GetMicrosoftDynamicsGPAccountsNotInSyvaTix() As DataTable
        Dim objDataTable As New DataTable("Accounts")

        Dim objDataColumn As New DataColumn("Account", GetType(System.String))
        Dim objDataColumnDescr As New DataColumn("Descr", GetType(System.String))

        objDataTable.Columns.Add(objDataColumn)
        objDataTable.Columns.Add(objDataColumnDescr)

        Try
            ' The first query runs through an IG_Data built without the GP connection string and
            ' reads the local account numbers; the second query reads from GP.
            Dim objData As IG_Data = New IG_Data("")
            Dim objDataTableGP_Accounts_MissingInConnect As New DataTable
            Dim objDataTableConnect_Accounts As New DataTable

            objData.GetDataAdapter("Select AccountNum From Accounts Order By AccountNum", _
                          Nothing, Nothing, CommandType.Text, Nothing).Fill(objDataTableConnect_Accounts)
            objData.Dispose()

            'Microsoft Dynamics GP
            objData = New IG_Data(mstr_MDGPConnectionString)

            'get distinct list of active account numbers in Microsoft dynamics GP
            objData.GetDataAdapter("Select Distinct [Account Number], [Account Description] From Accounts Where Active = 'YES' Order By [Account Number]", _
                            Nothing, Nothing, CommandType.Text, Nothing).Fill(objDataTableGP_Accounts_MissingInConnect)
            objData.Dispose()

            Dim objDR As DataRow
            Dim objDR_Connect As DataRow
            ' Each GP account is compared with every local account after trimming and upper-casing
            ' both, so GP " 1000-00" matches local "1000-00"; the cost grows with the product of
            ' the two row counts.
            For Each objDR In objDataTableGP_Accounts_MissingInConnect.Rows

                Dim blnAccountExists As Boolean = False

                For Each objDR_Connect In objDataTableConnect_Accounts.Rows

                    If objDR.Item("Account Number").ToString.Trim.ToUpper = objDR_Connect.Item("AccountNum").ToString.Trim.ToUpper Then
                        blnAccountExists = True
                    End If

                Next

                ' Only unmatched GP accounts are copied, trimmed, into the result; if every GP
                ' account exists locally, the table comes back with its two columns and no rows.
                If Not blnAccountExists Then
                    Dim objNewRow As DataRow = objDataTable.NewRow

                    objNewRow.Item("Account") = objDR.Item("Account Number").ToString.Trim
                    objNewRow.Item("Descr") = objDR.Item("Account Description").ToString.Trim

                    objDataTable.Rows.Add(objNewRow)
                End If

            Next
        Catch vExp As Exception
            Throw vExp
        End Try

        Return objDataTable
    End Function

End Class
