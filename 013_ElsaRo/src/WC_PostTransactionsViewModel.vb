#Region " Imports "

Imports System.ComponentModel
Imports System.Windows.Data
Imports WelviNo
Imports BelreNo

#End Region ' Imports

''' <summary>
''' View model behind the post-transactions screen: the unposted transaction details of a date range,
''' accounting package and transaction type, the debit and credit journal entry lines made from them
''' (WC_TransactionManager), their summary by account, the totals, the batch number, and the post
''' that marks the source records posted and writes the journal entry lines under the batch number.
''' </summary>
Public Class WC_PostTransactionsViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' An entry of the screen's pick lists (transaction types, accounts, classes): EntityID is the
    ''' value stored on a transaction, DisplayValue the text shown.
    ''' </summary>
    Public Class ListItem
        Public Sub New(EntityID As Object, DisplayValue As String)
            Me.EntityID = EntityID
            Me.DisplayValue = DisplayValue
        End Sub
        Public Property EntityID As Object
        Public Property DisplayValue As String
        Public Overrides Function ToString() As String
            Return DisplayValue
        End Function
    End Class

#Region " Member Variables "

    Private mobj_AccountingPackageCollection As New WC_ObservableCollection(Of WC_AccountingPackage)
    Private mobj_SelectedAccountingPackage As WC_AccountingPackage = Nothing
    Private mobj_RevenueTransactionTypeCollection As New WC_ObservableCollection(Of ListItem)
    Private mstr_SelectedTransactionType As String = "All"
    Private mobj_AccountCollection As New WC_ObservableCollection(Of ListItem)
    Private mobj_ClassCollection As New WC_ObservableCollection(Of ListItem)
    Private mobj_QboClassCollection As New WC_ObservableCollection(Of ListItem)
    Private mobj_IntacctJournalCollection As New WC_ObservableCollection(Of ListItem)
    Private mobj_IntacctDepartments As New WC_ObservableCollection(Of ListItem)
    Private mobj_IntacctLocations As New WC_ObservableCollection(Of ListItem)
    Private mobj_SelectedJournal As Object = Nothing
    Private mbol_PostToJournal As Boolean = False

    Private mobj_TransactionDetailCollection As New WC_ObservableCollection(Of WC_TransactionDetail)
    Private mobj_TransactionDetailCollectionViewSource As Object = Nothing
    Private mobj_TransactionCollection As New WC_ObservableCollection(Of WC_Transaction)
    Private mobj_TransactionSummaryCollection As New WC_ObservableCollection(Of WC_Transaction)
    Private mobj_FailedToPostTransactionSummaries As New List(Of WC_TransactionPostResponse)
    Private mobj_FailedToPostTransactions As New List(Of WC_TransactionPostResponse)

    Private mstr_BatchPostingNumber As String = ""
    Private mbol_LockoutTransactionDates As Boolean = False
    Private mdat_TransactionLockOutDate As Date = #1/1/1900#
    Private mbol_TransactionsPosted As Boolean = False
    Private mbol_SupressRecalculatingTransactionSummary As Boolean = False
    Private mdbl_TotalTransactions As Double = 0
    Private mdbl_TotalDebits As Double = 0
    Private mdbl_TotalCredits As Double = 0
    Private mobj_PostCommand As WC_RelayCommand

#End Region 'Member Variables

#Region " Constructors "

    ''' <summary>
    ''' Loads the accounting packages (with the "None" entry first), the transaction types, the
    ''' classes, the lockout setting and the next batch number.
    ''' </summary>
    Public Sub New()
        Dim objPackageManager As New WC_AccountingPackageManager
        For Each objPackage In objPackageManager.GetAllAccountingPackages(True, "None")
            mobj_AccountingPackageCollection.Add(objPackage)
        Next

        For Each objType In {WC_Transaction.TransactionType.All, WC_Transaction.TransactionType.InvoiceLineItem, WC_Transaction.TransactionType.InvoicePayment,
                             WC_Transaction.TransactionType.Adjustment, WC_Transaction.TransactionType.UnappliedPayment}
            Dim str_Type As String = WC_TransactionDetailManager.GetSQLTranTypeParamaterValueFromTranTypeEnum(objType)
            mobj_RevenueTransactionTypeCollection.Add(New ListItem(str_Type, str_Type))
        Next

        Dim objClassManager As New WC_ClassTypeManager
        For Each objClass In objClassManager.GetClassTypePickList()
            mobj_ClassCollection.Add(New ListItem(objClass.ClassTypeID, objClass.ClassType))
        Next

        Dim objSettings = WC_SystemSettingsManager.GetSystemSettings()
        mbol_LockoutTransactionDates = objSettings.Revenue_LockOutTransactionDates
        mdat_TransactionLockOutDate = objSettings.Revenue_TransactionLockOutDate

        GetNewBatchNumber()
    End Sub

#End Region 'Constructors

#Region " Properties "

    Public ReadOnly Property AccountingPackageCollectionView As CollectionView
        Get
            Return mobj_AccountingPackageCollection.CollectionView
        End Get
    End Property

    ''' <summary>
    ''' Selecting a package loads its accounts and, for an Intacct package, its journals,
    ''' departments and locations.
    ''' </summary>
    Public Property SelectedAccountingPackage As WC_AccountingPackage
        Get
            Return mobj_SelectedAccountingPackage
        End Get
        Set(value As WC_AccountingPackage)
            mobj_SelectedAccountingPackage = value
            LoadAccounts()
            LoadIntacctLists()
            OnPropertyChanged("SelectedAccountingPackage")
            OnPropertyChanged("AccountingPackageTypeIsQuickbooksOnline")
        End Set
    End Property

    Public ReadOnly Property AccountingPackageTypeIsQuickbooksOnline As Boolean
        Get
            Return mobj_SelectedAccountingPackage IsNot Nothing AndAlso mobj_SelectedAccountingPackage.PackageType = WC_AccountingPackage.AccountingPackageType.QuickbooksOnline
        End Get
    End Property

    Public ReadOnly Property RevenueTransactionTypeCollectionView As CollectionView
        Get
            Return mobj_RevenueTransactionTypeCollection.CollectionView
        End Get
    End Property

    Public Property SelectedTransactionType As String
        Get
            Return mstr_SelectedTransactionType
        End Get
        Set(value As String)
            mstr_SelectedTransactionType = value
            OnPropertyChanged("SelectedTransactionType")
        End Set
    End Property

    Public ReadOnly Property AccountCollectionView As CollectionView
        Get
            Return mobj_AccountCollection.CollectionView
        End Get
    End Property

    Public ReadOnly Property ClassCollectionView As CollectionView
        Get
            Return mobj_ClassCollection.CollectionView
        End Get
    End Property

    Public ReadOnly Property QboClassCollectionView As CollectionView
        Get
            Return mobj_QboClassCollection.CollectionView
        End Get
    End Property

    Public ReadOnly Property IntacctJournalCollectionView As CollectionView
        Get
            Return mobj_IntacctJournalCollection.CollectionView
        End Get
    End Property

    Public ReadOnly Property IntacctDepartments As WC_ObservableCollection(Of ListItem)
        Get
            Return mobj_IntacctDepartments
        End Get
    End Property

    Public ReadOnly Property IntacctLocations As WC_ObservableCollection(Of ListItem)
        Get
            Return mobj_IntacctLocations
        End Get
    End Property

    Public Property SelectedJournal As Object
        Get
            Return mobj_SelectedJournal
        End Get
        Set(value As Object)
            mobj_SelectedJournal = value
            OnPropertyChanged("SelectedJournal")
            OnPropertyChanged("CanPost")
        End Set
    End Property

    Public Property PostToJournal As Boolean
        Get
            Return mbol_PostToJournal
        End Get
        Set(value As Boolean)
            mbol_PostToJournal = value
            OnPropertyChanged("PostToJournal")
            OnPropertyChanged("CanPost")
        End Set
    End Property

    Public ReadOnly Property TransactionDetailCollection As WC_ObservableCollection(Of WC_TransactionDetail)
        Get
            Return mobj_TransactionDetailCollection
        End Get
    End Property

    ''' <summary>
    ''' The view over the loaded details. Nothing until SetTransactionDetailCollectionViewSource.
    ''' </summary>
    Public ReadOnly Property TransactionDetailCollectionView As CollectionView
        Get
            If mobj_TransactionDetailCollectionViewSource Is Nothing Then Return Nothing
            Return CType(CType(mobj_TransactionDetailCollectionViewSource, CollectionViewSource).View, CollectionView)
        End Get
    End Property

    ''' <summary>
    ''' The debit and credit journal entry lines of the loaded details.
    ''' </summary>
    Public ReadOnly Property TransactionCollection As WC_ObservableCollection(Of WC_Transaction)
        Get
            Return mobj_TransactionCollection
        End Get
    End Property

    Public ReadOnly Property TransactionCollectionView As CollectionView
        Get
            Return mobj_TransactionCollection.CollectionView
        End Get
    End Property

    ''' <summary>
    ''' The journal entry lines summed by account, class, QBO class, department and location.
    ''' </summary>
    Public ReadOnly Property TransactionSummaryCollection As WC_ObservableCollection(Of WC_Transaction)
        Get
            Return mobj_TransactionSummaryCollection
        End Get
    End Property

    Public ReadOnly Property TransactionSummaryCollectionView As CollectionView
        Get
            Return mobj_TransactionSummaryCollection.CollectionView
        End Get
    End Property

    ''' <summary>
    ''' Summary lines an accounting package refused in the last post (empty after a post to the
    ''' database alone).
    ''' </summary>
    Public ReadOnly Property FailedToPostTransactionSummaries As List(Of WC_TransactionPostResponse)
        Get
            Return mobj_FailedToPostTransactionSummaries
        End Get
    End Property

    Public ReadOnly Property FailedToPostTransactions As List(Of WC_TransactionPostResponse)
        Get
            Return mobj_FailedToPostTransactions
        End Get
    End Property

    Public ReadOnly Property BatchPostingNumber As String
        Get
            Return mstr_BatchPostingNumber
        End Get
    End Property

    Public ReadOnly Property LockoutTransactionDates As Boolean
        Get
            Return mbol_LockoutTransactionDates
        End Get
    End Property

    Public ReadOnly Property TransactionLockOutDate As Date
        Get
            Return mdat_TransactionLockOutDate
        End Get
    End Property

    Public ReadOnly Property TransactionsPosted As Boolean
        Get
            Return mbol_TransactionsPosted
        End Get
    End Property

    Public ReadOnly Property TotalTransactions As Double
        Get
            Return mdbl_TotalTransactions
        End Get
    End Property

    Public ReadOnly Property TotalDebits As Double
        Get
            Return mdbl_TotalDebits
        End Get
    End Property

    Public ReadOnly Property TotalCredits As Double
        Get
            Return mdbl_TotalCredits
        End Get
    End Property

    Public ReadOnly Property PostingReportCommandText As String
        Get
            Return If(mbol_TransactionsPosted, "View Posting Report", "View Pre-Posting Report")
        End Get
    End Property

    ''' <summary>
    ''' Posting is open while the loaded, not yet posted details all carry valid accounts and,
    ''' when the journal entries go to Intacct, a journal is picked.
    ''' </summary>
    Public ReadOnly Property CanPost As Boolean
        Get
            Return Not mbol_TransactionsPosted AndAlso mobj_TransactionDetailCollection.Count > 0 AndAlso AllTransactionsHaveValidAccountNumbers AndAlso
                   Not (PostsToIntacct(mobj_SelectedAccountingPackage) AndAlso mobj_SelectedJournal Is Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Every detail has a debit and a credit account, and, where the accounting package has accounts,
    ''' both are accounts of that package.
    ''' </summary>
    Public ReadOnly Property AllTransactionsHaveValidAccountNumbers As Boolean
        Get
            If Not TransactionsHavAssignedAccountNumbers() Then Return False
            If mobj_AccountCollection.Count = 0 Then Return True
            Dim objAccounts As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each objAccount In mobj_AccountCollection
                objAccounts.Add(CStr(objAccount.EntityID).Trim)
            Next
            For Each objDetail In mobj_TransactionDetailCollection
                If Not objAccounts.Contains(objDetail.DebitAccount.Trim) OrElse Not objAccounts.Contains(objDetail.CreditAccount.Trim) Then Return False
            Next
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The parameter is the accounting package posted to.
    ''' </summary>
    Public ReadOnly Property PostCommand As WC_RelayCommand
        Get
            If mobj_PostCommand Is Nothing Then
                mobj_PostCommand = New WC_RelayCommand(Sub(param) Me.PostCommandMethod(CType(param, WC_AccountingPackage)))
            End If
            Return mobj_PostCommand
        End Get
    End Property

#End Region 'Properties

#Region " Methods "

    Public Sub GetNewBatchNumber()
        mstr_BatchPostingNumber = WC_BatchManager.GetBatchNumber(Date.Today.Year)
        OnPropertyChanged("BatchPostingNumber")
    End Sub

    Private Sub LoadAccounts()
        mobj_AccountCollection.Clear()
        If mobj_SelectedAccountingPackage Is Nothing Then Exit Sub
        Dim objAccountManager As New WC_AccountManager
        For Each objAccount In objAccountManager.GetAllAccountsForAccountingPackage(mobj_SelectedAccountingPackage.AccountingPackageID)
            mobj_AccountCollection.Add(New ListItem(objAccount.AccountNum, objAccount.AccountNum & " - " & objAccount.Descr))
        Next
    End Sub

    ''' <summary>
    ''' The active journals, departments and locations of an Intacct package (EntityID: the
    ''' Intacct ID); empty for other packages. The journal picked before is let go.
    ''' </summary>
    Private Sub LoadIntacctLists()
        mobj_IntacctJournalCollection.Clear()
        mobj_IntacctDepartments.Clear()
        mobj_IntacctLocations.Clear()
        If mobj_SelectedAccountingPackage IsNot Nothing AndAlso mobj_SelectedAccountingPackage.PackageType = WC_AccountingPackage.AccountingPackageType.Intacct Then
            Dim objIntacct As New TelviTo.WC_Intacct(mobj_SelectedAccountingPackage.Intacct_CustomerID, mobj_SelectedAccountingPackage.Intacct_UserID, mobj_SelectedAccountingPackage.Intacct_Password)
            For Each objJournal In objIntacct.GetIntacctJournals(False)
                mobj_IntacctJournalCollection.Add(New ListItem(objJournal.symbol, objJournal.symbol & " - " & objJournal.title))
            Next
            For Each objDepartment In objIntacct.GetIntacctDepartments(False)
                mobj_IntacctDepartments.Add(New ListItem(objDepartment.departmentid, objDepartment.departmentid & " - " & objDepartment.title))
            Next
            For Each objLocation In objIntacct.GetIntacctLocations(False)
                mobj_IntacctLocations.Add(New ListItem(objLocation.locationid, objLocation.locationid & " - " & objLocation.name))
            Next
        End If
        SelectedJournal = Nothing
        OnPropertyChanged("IntacctDepartments")
        OnPropertyChanged("IntacctLocations")
    End Sub

    Private Function PostsToIntacct(AccountingPackage As WC_AccountingPackage) As Boolean
        Return mbol_PostToJournal AndAlso AccountingPackage IsNot Nothing AndAlso AccountingPackage.PackageType = WC_AccountingPackage.AccountingPackageType.Intacct
    End Function

    ''' <summary>
    ''' Loads the unposted details applied from StartDate through EndDate (the whole day) of the
    ''' package and transaction type ("All" or empty: every type), leaving out cash-basis line items
    ''' (they post with their payment), and makes their journal entry lines.
    ''' </summary>
    Public Sub PopulateTransactionData(StartDate As Date, EndDate As Date, AccountingPackageID As Integer, TranType As String)
        Dim dat_End As Date = If(EndDate.Date < Date.MaxValue.Date, EndDate.Date.AddDays(1), EndDate)
        Dim objTranType As WC_Transaction.TransactionType = WC_TransactionDetailManager.GetTranTypeEnumFromTranType(If(String.IsNullOrEmpty(TranType), "All", TranType))
        Dim objDetailManager As New WC_TransactionDetailManager
        SetTransactionDetails(objDetailManager.GetTransactions(StartDate.Date, dat_End, False, AccountingPackageID, objTranType, True))
    End Sub

    ''' <summary>
    ''' Takes these details as the ones to post: a new, unposted batch.
    ''' </summary>
    Public Sub SetTransactionDetails(Details As IEnumerable(Of WC_TransactionDetail))
        For Each objDetail In mobj_TransactionDetailCollection
            RemoveHandler objDetail.PropertyChanged, AddressOf DetailPropertyChanged
        Next
        mobj_TransactionDetailCollection.Clear()
        For Each objDetail In Details
            mobj_TransactionDetailCollection.Add(objDetail)
            AddHandler objDetail.PropertyChanged, AddressOf DetailPropertyChanged
        Next
        mbol_TransactionsPosted = False
        mobj_FailedToPostTransactionSummaries.Clear()
        mobj_FailedToPostTransactions.Clear()
        RecalculateTransactions()
        OnPropertyChanged("TransactionsPosted")
        OnPropertyChanged("PostingReportCommandText")
    End Sub

    ''' <summary>
    ''' Binds the detail view to the loaded details.
    ''' </summary>
    Public Sub SetTransactionDetailCollectionViewSource()
        If mobj_TransactionDetailCollectionViewSource Is Nothing Then mobj_TransactionDetailCollectionViewSource = New CollectionViewSource
        CType(mobj_TransactionDetailCollectionViewSource, CollectionViewSource).Source = mobj_TransactionDetailCollection
        OnPropertyChanged("TransactionDetailCollectionView")
    End Sub

    ''' <summary>
    ''' Details without both accounts block the post.
    ''' </summary>
    Public Function TransactionsHavAssignedAccountNumbers() As Boolean
        For Each objDetail In mobj_TransactionDetailCollection
            If If(objDetail.DebitAccount, "").Trim = "" OrElse If(objDetail.CreditAccount, "").Trim = "" Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Leaves these details out of the batch.
    ''' </summary>
    Public Sub RemoveTransactions(Details As List(Of WC_TransactionDetail))
        For Each objDetail In Details
            RemoveHandler objDetail.PropertyChanged, AddressOf DetailPropertyChanged
            mobj_TransactionDetailCollection.Remove(objDetail)
        Next
        RecalculateTransactions()
    End Sub

    ''' <summary>
    ''' While True, edits of the details do not rebuild the journal entry lines; switching back to
    ''' False rebuilds them once.
    ''' </summary>
    Public Sub SupressRecalculatingTransactionSummary(Supress As Boolean)
        mbol_SupressRecalculatingTransactionSummary = Supress
        If Not Supress Then RecalculateTransactions()
    End Sub

    Private Sub DetailPropertyChanged(sender As Object, e As PropertyChangedEventArgs)
        If mbol_SupressRecalculatingTransactionSummary Then Exit Sub
        Select Case e.PropertyName
            Case "DebitAccount", "CreditAccount", "TranAmount", "ClassTypeID", "QboClassId", "IntacctDepartmentID", "IntacctLocationID"
                RecalculateTransactions()
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the journal entry lines (a debit and a credit line a detail), their summary and the
    ''' totals. The total of the transactions counts each detail's amount without its sign.
    ''' </summary>
    Public Sub RecalculateTransactions()
        Dim objTransactionManager As New WC_TransactionManager
        Dim objLines As List(Of WC_Transaction) = objTransactionManager.GetTransactionsFromTransactionDetail(mobj_TransactionDetailCollection.ToList())

        mobj_TransactionCollection.Clear()
        For Each objLine In objLines
            mobj_TransactionCollection.Add(objLine)
        Next

        mobj_TransactionSummaryCollection.Clear()
        For Each objLine In SummarizeTransactions(objLines)
            mobj_TransactionSummaryCollection.Add(objLine)
        Next

        mdbl_TotalTransactions = 0
        For Each objDetail In mobj_TransactionDetailCollection
            mdbl_TotalTransactions += Math.Abs(objDetail.TranAmount)
        Next
        mdbl_TotalDebits = objLines.Sum(Function(x) x.DebitAmount)
        mdbl_TotalCredits = objLines.Sum(Function(x) x.CreditAmount)

        OnPropertyChanged("TotalTransactions")
        OnPropertyChanged("TotalDebits")
        OnPropertyChanged("TotalCredits")
        OnPropertyChanged("CanPost")
        OnPropertyChanged("AllTransactionsHaveValidAccountNumbers")
    End Sub

    ''' <summary>
    ''' One line for each account, class, QBO class, Intacct department and location, with the debit
    ''' and the credit amounts of its lines summed, in the order the keys first occur.
    ''' </summary>
    Public Shared Function SummarizeTransactions(Lines As IEnumerable(Of WC_Transaction)) As List(Of WC_Transaction)
        Dim objSummary As New List(Of WC_Transaction)
        Dim objByKey As New Dictionary(Of String, WC_Transaction)(StringComparer.OrdinalIgnoreCase)
        For Each objLine In Lines
            Dim str_Key As String = String.Join(ChrW(1), {If(objLine.Account, "").Trim, If(objLine.ClassType, "").Trim, If(objLine.QboClassId, "").Trim,
                                                          If(objLine.IntacctDepartmentID, "").Trim, If(objLine.IntacctLocationID, "").Trim})
            Dim objSum As WC_Transaction = Nothing
            If Not objByKey.TryGetValue(str_Key, objSum) Then
                objSum = New WC_Transaction
                objSum.Account = objLine.Account
                objSum.AccountDescr = objLine.AccountDescr
                objSum.ClassType = objLine.ClassType
                objSum.QboClassId = objLine.QboClassId
                objSum.QboClassName = objLine.QboClassName
                objSum.IntacctDepartmentID = objLine.IntacctDepartmentID
                objSum.IntacctLocationID = objLine.IntacctLocationID
                objSum.AccountingPackageID = objLine.AccountingPackageID
                objSum.ApplyDate = objLine.ApplyDate
                objByKey.Add(str_Key, objSum)
                objSummary.Add(objSum)
            End If
            objSum.DebitAmount = Math.Round(objSum.DebitAmount + objLine.DebitAmount, 2)
            objSum.CreditAmount = Math.Round(objSum.CreditAmount + objLine.CreditAmount, 2)
            If objLine.ApplyDate < objSum.ApplyDate Then objSum.ApplyDate = objLine.ApplyDate
        Next
        Return objSummary
    End Function

    ''' <summary>
    ''' Posts the batch: in one database transaction the source records are marked posted and the
    ''' journal entry lines written under the batch number (WC_TransactionManager.PostTransactions,
    ''' which also enforces the lockout date and the accounts). With Create Journal Entries on for an
    ''' Intacct package, the lines then go to the picked journal (SendJournalEntriesToIntacct) before
    ''' the commit; the lines of entries Intacct refused are left unposted, to post again. Runs on a
    ''' background worker, so it touches no view.
    ''' </summary>
    Public Sub PostCommandMethod(AccountingPackage As WC_AccountingPackage)
        If mbol_TransactionsPosted Then Throw New Exception("These transactions have already been posted.")
        If Not TransactionsHavAssignedAccountNumbers() Then Throw New Exception("1 or more transactions do not have assigned account numbers.")
        If PostsToIntacct(AccountingPackage) AndAlso mobj_SelectedJournal Is Nothing Then Throw New Exception("Select the Intacct journal for the journal entries.")

        mobj_FailedToPostTransactionSummaries.Clear()
        mobj_FailedToPostTransactions.Clear()

        Dim objTransactionManager As New WC_TransactionManager
        Dim objLines As List(Of WC_Transaction) = objTransactionManager.GetTransactionsFromTransactionDetail(mobj_TransactionDetailCollection.ToList())
        If AccountingPackage IsNot Nothing Then
            For Each objLine In objLines
                objLine.AccountingPackageID = AccountingPackage.AccountingPackageID
            Next
        End If

        Dim objData As New WC_Data
        objData.Connection.Open()
        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction()
        Try
            objTransactionManager.PostTransactions(objLines, mstr_BatchPostingNumber, WC_ApplicationManager.ApplicationInstance.WC_Username, Date.Now, objData.Connection, objTransaction)
            Dim objRefused As List(Of WC_Transaction) = If(PostsToIntacct(AccountingPackage), SendJournalEntriesToIntacct(AccountingPackage, objLines), New List(Of WC_Transaction))
            If objRefused.Count > 0 Then
                objTransaction.Rollback()
                objTransaction = objData.Connection.BeginTransaction()
                Dim objSent As List(Of WC_Transaction) = objLines.Except(objRefused).ToList()
                If objSent.Count > 0 Then objTransactionManager.PostTransactions(objSent, mstr_BatchPostingNumber, WC_ApplicationManager.ApplicationInstance.WC_Username, Date.Now, objData.Connection, objTransaction)
            End If
            objTransaction.Commit()
            mbol_TransactionsPosted = True
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' One balanced GL transaction for each apply date in the selected Intacct journal, its lines
    ''' summed as SummarizeTransactions does (with their department and location), referenced by
    ''' the batch number. A refused transaction's summary lines and details go to the
    ''' FailedToPost lists with Intacct's error; its lines are returned.
    ''' </summary>
    Private Function SendJournalEntriesToIntacct(AccountingPackage As WC_AccountingPackage, Lines As List(Of WC_Transaction)) As List(Of WC_Transaction)
        Dim objIntacct As New TelviTo.WC_Intacct(AccountingPackage.Intacct_CustomerID, AccountingPackage.Intacct_UserID, AccountingPackage.Intacct_Password)
        Dim str_Memo As String = "SyvaTix Export Batch " & mstr_BatchPostingNumber
        Dim objRefused As New List(Of WC_Transaction)
        For Each objDay In Lines.GroupBy(Function(x) x.ApplyDate.Date)
            Dim objSummary As List(Of WC_Transaction) = SummarizeTransactions(objDay)
            Dim objEntries As New List(Of TelviTo.Intacct.API21.glentry)
            For Each objSum In objSummary
                For Each objSide In {New With {.Type = "debit", .Amount = objSum.DebitAmount}, New With {.Type = "credit", .Amount = objSum.CreditAmount}}
                    If objSide.Amount = 0 Then Continue For
                    objEntries.Add(New TelviTo.Intacct.API21.glentry With {.trtype = objSide.Type, .amount = objSide.Amount.ToString("0.00", Globalization.CultureInfo.InvariantCulture), .glaccountno = objSum.Account.Trim, .memo = str_Memo,
                                   .departmentid = If(objSum.IntacctDepartmentID = "", Nothing, objSum.IntacctDepartmentID), .locationid = If(objSum.IntacctLocationID = "", Nothing, objSum.IntacctLocationID)})
                Next
            Next
            If objEntries.Count = 0 Then Continue For
            Dim str_Error As String = objIntacct.CreateGLTransaction(CStr(CType(mobj_SelectedJournal, ListItem).EntityID), objDay.Key, str_Memo, mstr_BatchPostingNumber, objEntries)
            If str_Error = "" Then Continue For
            objRefused.AddRange(objDay)
            For Each objSum In objSummary
                mobj_FailedToPostTransactionSummaries.Add(New WC_TransactionPostResponse With {.Transaction = objSum, .Message = str_Error})
            Next
            For Each objDetailLines In objDay.GroupBy(Function(x) x.OriginalTransactionDetail)
                mobj_FailedToPostTransactions.Add(New WC_TransactionPostResponse With {.Transaction = objDetailLines.First, .Message = str_Error})
            Next
        Next
        Return objRefused
    End Function

    ''' <summary>
    ''' After a post: the details show as posted under the batch (but those the accounting package
    ''' refused), and the screen offers the posting report instead of the post.
    ''' </summary>
    Public Sub ProcessAfterPosting()
        If Not mbol_TransactionsPosted Then Exit Sub
        For Each objDetail In mobj_TransactionDetailCollection
            If mobj_FailedToPostTransactions.Any(Function(x) x.Transaction.OriginalTransactionDetail Is objDetail) Then Continue For
            objDetail.Posted = True
            objDetail.Batch_Posting = mstr_BatchPostingNumber
        Next
        OnPropertyChanged("TransactionsPosted")
        OnPropertyChanged("PostingReportCommandText")
        OnPropertyChanged("CanPost")
    End Sub

    ''' <summary>
    ''' QuickBooks Online classes to pick (the screen calls this once the package's connection is
    ''' authorized): "-- None --", then the company's active classes by name, through the web API.
    ''' </summary>
    Public Sub PopulateQuickBooksOnlineFormElements()
        mobj_QboClassCollection.Clear()
        mobj_QboClassCollection.Add(New ListItem("", "-- None --"))
        Using objClient As New SyvaLio.WebAPIClient()
            For Each objClass In objClient.QuickBooksOnline.GetClasses(mobj_SelectedAccountingPackage.AccountingPackageID).Where(Function(x) x.Active).OrderBy(Function(x) x.FullyQualifiedName)
                mobj_QboClassCollection.Add(New ListItem(objClass.Id, objClass.FullyQualifiedName))
            Next
        End Using
    End Sub

    Public Sub ClearQuickBooksOnlineFormElements()
        mobj_QboClassCollection.Clear()
    End Sub

#End Region 'Methods

End Class
