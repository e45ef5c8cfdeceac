Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Documents
Imports BelreNo
Imports WelviNo
Imports BeltaNo

''' <summary>
''' Page indexes from the base class are compared against EnumWizardPageName, so the wizard's pages
''' must sit in that enum's order: 0 start, 1 find transaction, 2 invoice selector, 3 save
''' adjustment, 4 save refund. NextSlideNumber and PreviousSlideNumber return numbers from the same
''' sequence.
''' </summary>
Public Class WC_AdjustmentWizardViewModel : Inherits WC_WizardViewModelBase

#Region "Constructor"

    ''' <summary>
    ''' Fills the adjustment type collection before attaching it as the view source, so the view is
    ''' built over the complete list. The types view's CurrentItem is what DoAdjustments later
    ''' stamps on every new adjustment.
    ''' </summary>
    Public Sub New()
        DisplayName = "Create an Adjustment"

        Dim objTypesManager As New WC_AdjustmentTypeManager
        For Each objType As WC_AdjustmentType In objTypesManager.GetAdjustmentTypes
            mobj_AdjustmentTypesCollection.Add(objType)
        Next

        ' A CollectionViewSource only has a View once Source is set, so the notification is raised
        ' afterward to let bindings pick up the now non-null view.
        mobj_AdjustmentTypesCollectionViewSource.Source = mobj_AdjustmentTypesCollection
        OnPropertyChanged("AdjustmentTypesCollectionView")

        'Set the video help keyword
        VideoHelpKeyword = "adjustmenttool"

        'Set the information help text and help button text
        InformationHelpText = "Choose whether you want to adjust an invoice or payment, then search for the specific item you want to adjust.  Enter the Adjustment Type and amount to adjust off, and click Finish."
        HelpButtonText = "Adjustment Tool Help"
    End Sub

    ''' <summary>
    ''' Detaches PropertyValueChanged from the items of every collection so item objects that
    ''' outlive the wizard no longer reference it through their event. Removing a handler that was
    ''' never added is a no-op in VB, so looping over collections whose items were never subscribed
    ''' changes nothing.
    ''' </summary>
    Protected Overrides Sub OnDispose()
        'Unsubscribe to property change notification events
        For Each objTrans As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
            RemoveHandler objTrans.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each objType As WC_AdjustmentType In mobj_AdjustmentTypesCollection
            RemoveHandler objType.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each objInvoice As WC_Invoice In mobj_InvoicesInSelectedProfileCollection
            RemoveHandler objInvoice.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each objProfile As WC_Profile In mobj_ProfileSearchResultsCollection
            RemoveHandler objProfile.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each objCCTraction As WC_CreditCardTransaction In mobj_CCRefundTransactionCollection
            RemoveHandler objCCTraction.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each objCCTraction As WC_CreditCardTransaction In mobj_CCTransactionsMarkedForRefundCollection
            RemoveHandler objCCTraction.PropertyChanged, AddressOf PropertyValueChanged
        Next
        For Each objCCTraction As WC_AdjustmentSourceTransaction In mobj_NonRefundableCreditCardCollection
            RemoveHandler objCCTraction.PropertyChanged, AddressOf PropertyValueChanged
        Next
    End Sub

#End Region 'Constructor

#Region "Wizard Overrides"

    ''' <summary>
    ''' Writes the created object to the database
    ''' </summary>
    Public Overrides Sub FinishCommand()
        ' Adjustments are written before refunds, and an exception from DoAdjustments propagates
        ' out of FinishCommand, so a failed adjustment save means no card refund is attempted.
        ' Each step is skipped when its collection is empty.
        If mobj_AdjustmentSourceTransactionsCollection IsNot Nothing And mobj_AdjustmentSourceTransactionsCollection.Count > 0 Then DoAdjustments()
        If mobj_CCTransactionsMarkedForRefundCollection IsNot Nothing And mobj_CCTransactionsMarkedForRefundCollection.Count > 0 Then DoCreditCardRefunds()
    End Sub

    ''' <summary>
    ''' Builds one WC_Adjustment per source transaction whose AmountToAdjust is nonzero and saves
    ''' them all in one call. Every adjustment in a run shares the batch number, description, dates
    ''' and the adjustment type taken from the types view's CurrentItem; only amount, invoice,
    ''' profile and one transaction-id field differ per item. Example: lines of 0, -25 and -10 give
    ''' two adjustments, one for -25 and one for -10.
    ''' </summary>
    Private Sub DoAdjustments()
        ' The progress message is set before the batch lookup and the save; it is cleared again
        ' only on the failure path below.
        WizardInformationMessage = "Processing adjustments..."
        BeltaNo.WC_WPFApplicationHelper.DoEvents()
        Dim lst_NewAdjustments As New List(Of WC_Adjustment)
        Dim mgr_Adjustments As New WC_AdjustmentManager

        ' Fetched once outside the loop so every adjustment created by this finish carries the
        ' same Batch_Creation; Batch_Posting is left empty on all of them.
        Dim str_BatchNumber = WC_BatchManager.GetBatchNumber
        For Each objAdjSrc As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
            If objAdjSrc.AmountToAdjust <> 0 Then
                Dim intPaymentId As Integer = 0
                Dim intLineItem As Integer = 0
                Dim intUnappliedPaymentId As Integer = 0
                ' Exactly one of the three id fields receives OriginalTransactionID, chosen by the
                ' first true kind flag in invoice, payment, unapplied order. For an invoice
                ' adjustment InvoiceLineItemID holds the id while PaymentID and UnappliedPaymentID
                ' stay 0.
                If IsInvoiceAdjustment Then
                    intLineItem = objAdjSrc.OriginalTransactionID
                ElseIf IsPaymentAdjustment Then
                    intPaymentId = objAdjSrc.OriginalTransactionID
                ElseIf IsUnappliedPaymentAdjustment Then
                    intUnappliedPaymentId = objAdjSrc.OriginalTransactionID
                Else
                    ' Reached only when no kind flag is set; CanNext on the start page keeps the
                    ' user from leaving that page in this state.
                    Throw New Exception("Cannot determine the transaction type needed for the adjustment.")
                End If
                Dim objNewAdjustment As New WC_Adjustment
                objNewAdjustment.AdjustmentAmount = objAdjSrc.AmountToAdjust
                objNewAdjustment.DateChanged = DateTime.Now
                objNewAdjustment.DateCreated = DateTime.Now
                objNewAdjustment.InvoiceNum = objAdjSrc.OriginalTransactionInvoiceNum
                objNewAdjustment.Descr = AdjustmentDescr
                ' If the types view has no current item, DirectCast yields Nothing and reading
                ' AdjustmentTypeID throws, which aborts before anything is saved.
                objNewAdjustment.AdjustmentTypeID = DirectCast(AdjustmentTypesCollectionView.CurrentItem, WC_AdjustmentType).AdjustmentTypeID
                objNewAdjustment.AdjustmentType = DirectCast(AdjustmentTypesCollectionView.CurrentItem, WC_AdjustmentType).AdjustmentType
                objNewAdjustment.ReferenceNum = ""
                objNewAdjustment.ProfileID = objAdjSrc.OriginalTransactionProfileID
                objNewAdjustment.PaymentID = intPaymentId
                objNewAdjustment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objNewAdjustment.AdjustmentDate = AdjustmentDate
                objNewAdjustment.Batch_Creation = str_BatchNumber
                objNewAdjustment.Batch_Posting = ""
                objNewAdjustment.ApplyDate = AdjustmentApplyDate
                objNewAdjustment.InvoiceLineItemID = intLineItem
                objNewAdjustment.UnappliedPaymentID = intUnappliedPaymentId
                lst_NewAdjustments.Add(objNewAdjustment)
            End If
        Next
        ' The save is skipped when every line was zero. On failure the progress message is cleared
        ' and the exception is rethrown, so FinishCommand stops before the refunds.
        If lst_NewAdjustments.Count > 0 Then
            Try
                mgr_Adjustments.Save(lst_NewAdjustments)
            Catch ex As Exception
                WizardInformationMessage = ""
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sends one refund request per transaction marked for refund, in collection order. The refund
    ''' type comes from comparing the requested amount with the original charge: Amount 100 with
    ''' AmountToRefund 40 gives PartialRefund, 100 gives FullRefund, and any larger value leaves it
    ''' at -1. Each result string is written back onto its transaction so it can be displayed.
    ''' </summary>
    Private Sub DoCreditCardRefunds()
        Dim mgr_CCTransaction As New WC_RefundManager
        WizardInformationMessage = "Processing credit card refunds..."
        BeltaNo.WC_WPFApplicationHelper.DoEvents()
        For Each foundRefund As WC_CreditCardTransaction In mobj_CCTransactionsMarkedForRefundCollection
            Dim refundtype As Integer = -1
            If foundRefund.AmountToRefund < foundRefund.Amount Then
                refundtype = WC_RefundManager.RefundTypeEnum.PartialRefund
            ElseIf foundRefund.AmountToRefund = foundRefund.Amount Then
                refundtype = WC_RefundManager.RefundTypeEnum.FullRefund
            End If
            ' Checked against RefundableAmount, which per the message accounts for earlier
            ' successful refunds. The throw ends the loop, so transactions earlier in the
            ' collection have already been refunded while later ones are not tried.
            If foundRefund.AmountToRefund > foundRefund.RefundableAmount Then _
                    Throw New ArgumentOutOfRangeException("AmountToRefund", foundRefund.AmountToRefund, "The AmountToRefund must be less than or equal to the adjusted remaining balance after accounting for previous successful refunds.")
            foundRefund.RefundResultText = mgr_CCTransaction.RefundCreditCardTransaction(foundRefund,
                                   foundRefund.RefundReason, refundtype, foundRefund.AmountToRefund, "", False)
        Next
    End Sub

    ''' <summary>
    ''' Read by CanBack only while the wizard is on the SaveAdjustment page.
    ''' </summary>
    Private mbol_BackButtonDisabled As Boolean = False
    Public Property BackButtonDisabled As Boolean
        Get
            Return mbol_BackButtonDisabled
        End Get
        Set(value As Boolean)
            mbol_BackButtonDisabled = value
            OnPropertyChanged("BackButtonDisabled")
        End Set
    End Property

    ''' <summary>
    ''' True when at least one source transaction is flagged CreditCardType and has a negative
    ''' AmountToAdjust; for example a -20 card line next to a +5 non-card line makes it True. It
    ''' decides whether the SaveRefund page loads card transactions and which branch of CanNext and
    ''' CanFinish applies on the save page, and it rescans the whole collection on every read.
    ''' </summary>
    Public ReadOnly Property CreditCardPaymentAdjusted As Boolean
        Get
            Dim bol_HasCreditCardPaymentAdjustment As Boolean = False
            For Each objAdjSourceTrans As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                If objAdjSourceTrans.CreditCardType And objAdjSourceTrans.AmountToAdjust < 0 Then
                    bol_HasCreditCardPaymentAdjustment = True
                End If
            Next
            Return bol_HasCreditCardPaymentAdjustment
        End Get
    End Property


    ''' <summary>
    ''' True when the refundable card transaction list built by GetCreditCardTransactions is
    ''' non-empty.
    ''' </summary>
    Public ReadOnly Property HasRefundableCreditCardTransactions
        Get
            Dim hasRefundTransactions As Boolean = False
            If mobj_CCRefundTransactionCollection IsNot Nothing Then
                If mobj_CCRefundTransactionCollection.Count > 0 Then
                    hasRefundTransactions = True
                End If
            End If
            Return hasRefundTransactions
        End Get
    End Property

    ''' <summary>
    ''' True when at least one card transaction is marked for refund, meaning DoCreditCardRefunds
    ''' would have work to do.
    ''' </summary>
    Public ReadOnly Property HasCreditCardTransactionsToRefund
        Get
            Dim hasTransactionsToRefund As Boolean = False
            If mobj_CCTransactionsMarkedForRefundCollection IsNot Nothing Then
                If mobj_CCTransactionsMarkedForRefundCollection.Count > 0 Then
                    hasTransactionsToRefund = True
                End If
            End If
            Return hasTransactionsToRefund
        End Get
    End Property

    ''' <summary>
    ''' True when GetCreditCardTransactions placed at least one source line in the non-refundable
    ''' list because its card transaction was not refundable or received no refund amount.
    ''' </summary>
    Public ReadOnly Property HasNonRefundableCreditCardTransactions
        Get
            Dim hasNonRefundableTrasactions As Boolean = False
            If mobj_NonRefundableCreditCardCollection IsNot Nothing Then
                If mobj_NonRefundableCreditCardCollection.Count > 0 Then
                    hasNonRefundableTrasactions = True
                End If
            End If
            Return hasNonRefundableTrasactions
        End Get
    End Property

    Public Overrides ReadOnly Property FinishCommandExecutedConfirmationMessage As String
        Get
            Return "Adjustment(s) saved."
        End Get
    End Property

    Public Overrides ReadOnly Property FinishCommandPreExecutionConfirmationMessage As String
        Get
            Return "Are you sure you want to save these adjustment(s)?"
        End Get
    End Property

    ''' <summary>
    ''' Values 0 through 4 follow the page order, and every page comparison in this class relies on
    ''' that numbering.
    ''' </summary>
    Private Enum EnumWizardPageName
        WizardStart
        FindTransaction
        InvoiceSelector
        SaveAdjustment
        SaveRefund
    End Enum

    ''' <summary>
    ''' Executes just before the wizard page is changed
    ''' </summary>
    Public Overrides Sub WizardOnNewPageCommand()
        ' Clears the information message, then loads whatever the page at WizardCurrentPageIndex
        ' needs; the start and find pages load nothing here.
        Me.WizardInformationMessage = ""
        Select Case WizardCurrentPageIndex
            Case EnumWizardPageName.InvoiceSelector
                ' Loads the profile's invoices only when a profile is chosen and no invoice is
                ' yet, which is the profile-search path. Setting SelectedInvoiceNum to 0 afterward
                ' runs its setter, which looks up invoice 0 and fires the invoice, profile, search
                ' and validation notifications so the selector starts with nothing chosen.
                If SelectedInvoiceNum = 0 And SelectedProfileID > 0 Then
                    GetInvoicesBySelectedProfile()
                    SelectedInvoiceNum = 0
                    UpdateInvoiceProperties()
                    BeltaNo.WC_WPFApplicationHelper.DoEvents()
                End If
            Case EnumWizardPageName.SaveAdjustment
                ' GetAdjustmentSourceTransactions itself requires a nonzero invoice and profile,
                ' so the unapplied-payment call below only loads lines when those are set as well.
                If SelectedInvoiceNum > 0 And SelectedProfileID > 0 Then
                    GetAdjustmentSourceTransactions()
                End If
                If UnappliedPaymentId > 0 And EnableAdjustmentTotalEdit Then
                    GetAdjustmentSourceTransactions()
                End If

            Case EnumWizardPageName.SaveRefund
                ' Card transactions are looked up only when a negative adjustment on a card
                ' payment exists; otherwise the refund lists keep whatever they already held.
                If CreditCardPaymentAdjusted Then
                    GetCreditCardTransactions()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Executes just before the wizard summary page is reached
    ''' </summary>
    Public Overrides Sub WizardOnSummaryPageCommand()

    End Sub

    ''' <summary>
    ''' Gets the number of the next slide based on the current wizard settings.  It can be used in 
    ''' bindings to do slide animation.
    ''' </summary>
    ''' <value>Integer value of the next slide</value>
    Public Overrides ReadOnly Property NextSlideNumber As Integer
        Get
            ' On the find page, searching by invoice number with an invoice already resolved
            ' returns 3, jumping past the invoice selector straight to the save page; a profile
            ' search returns 2. SaveRefund, the last page, falls into Case Else and throws, so
            ' this property must not be read there.
            Select Case WizardCurrentPageIndex
                Case EnumWizardPageName.WizardStart
                    Return 1
                Case EnumWizardPageName.FindTransaction
                    If FindByInvoiceNumber Then
                        If SelectedInvoiceNum <> 0 Then
                            Return 3
                        Else
                            Return 2
                        End If
                    Else
                        Return 2
                    End If
                Case EnumWizardPageName.InvoiceSelector
                    Return 3
                Case EnumWizardPageName.SaveAdjustment
                    Return 4
                Case Else
                    Throw New Exception("Specified page is out-of-bounds for the current page collection")
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Gets the number of the previous slide based on the current wizard settings.  It can be used in 
    ''' bindings to do slide animation.
    ''' </summary>
    ''' <value>Integer value of the previous slide</value>
    Public Overrides ReadOnly Property PreviousSlideNumber As Integer
        Get
            ' Going back from the save page returns to 1 when the invoice was found by number,
            ' because the selector was skipped on the way forward, and to 2 after a profile
            ' search. The refund page always goes back to the save page.
            Select Case WizardCurrentPageIndex
                Case EnumWizardPageName.WizardStart
                    Return 0
                Case EnumWizardPageName.FindTransaction
                    Return 0
                Case EnumWizardPageName.InvoiceSelector
                    Return 1
                Case EnumWizardPageName.SaveAdjustment
                    If FindByInvoiceNumber Then
                        Return 1
                    Else
                        Return 2
                    End If
                Case EnumWizardPageName.SaveRefund
                    Return 3
                Case Else
                    Throw New Exception("Specified page is out-of-bounds for the current page collection")
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Evaluated by bindings after each UpdateValidationProperties call; on the save page it also
    ''' writes WizardInformationMessage, so reading it has a visible side effect.
    ''' </summary>
    Public Overrides ReadOnly Property CanNext As Boolean
        Get
            If WizardIsOnSummaryPage Then
                Return False
            ElseIf WizardPageCanGoNext() Then
                ' Start page: any one of the three transaction kinds must be chosen.
                If WizardCurrentPageIndex = EnumWizardPageName.WizardStart Then
                    If IsInvoiceAdjustment Or IsPaymentAdjustment Or IsUnappliedPaymentAdjustment Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf WizardCurrentPageIndex = EnumWizardPageName.FindTransaction Then
                    ' Profile search needs both a nonzero profile id and a non-empty report name,
                    ' so a profile without a ReportName blocks Next.
                    If FindByProfileID Then
                        If SelectedProfileID <> 0 And SelectedProfileName <> String.Empty Then
                            Return True
                        Else
                            Return False
                        End If
                    ElseIf FindByInvoiceNumber Then
                        'Modified the search criteria to still allow a user to get to the InvoiceSelect page to see previously applied adjustments
                        'even if the invoice has no remaining transactions that can be adjusted in order to allow the user to make additional
                        'adjustments.
                        If SelectedInvoiceNum <> 0 And SelectedProfileName <> String.Empty And WC_TextUtilities.IsOnlyNumericCharacters(mstr_QuickSearchText) Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                ElseIf WizardCurrentPageIndex = EnumWizardPageName.InvoiceSelector Then
                    ' Selector page: any positive invoice number allows Next.
                    Return SelectedInvoiceNum > 0
                ElseIf WizardCurrentPageIndex = EnumWizardPageName.SaveAdjustment Then
                    ' Next from the save page leads only to the refund page, so it is offered only
                    ' when a card payment was adjusted; without one the page is completed through
                    ' CanFinish instead.
                    Dim enable As Boolean = False
                    If mobj_AdjustmentSourceTransactionsCollection.Count > 0 And CreditCardPaymentAdjusted Then
                        Dim totalAdjustAmount As Double = 0
                        For Each objAdjSourceTrans As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                            totalAdjustAmount = totalAdjustAmount + objAdjSourceTrans.AmountToAdjust
                        Next
                        ' A zero header total never enables Next. Otherwise the header must equal
                        ' the line sum exactly, compared as Doubles: a header of -50 with lines
                        ' -30 and -20 enables Next, while lines -30 and -10 show the mismatch
                        ' message.
                        If TotalAdjustmentAmount <> 0 Then
                            If TotalAdjustmentAmount = totalAdjustAmount Then
                                enable = True
                                WizardInformationMessage = ""
                                OnPropertyChanged("WizardInformationMessage")
                            Else
                                WizardInformationMessage = "Adjustment total does not match the line item totals."
                                OnPropertyChanged("WizardInformationMessage")
                            End If

                        End If
                    End If
                    Return enable
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Back is blocked on the summary and start pages, and on the save page while
    ''' BackButtonDisabled is set; every other page allows it.
    ''' </summary>
    Public Overrides ReadOnly Property CanBack As Boolean
        Get
            If WizardIsOnSummaryPage Then
                Return False
            ElseIf WizardCurrentPageIndex = EnumWizardPageName.WizardStart Then
                Return False
            ElseIf WizardCurrentPageIndex = EnumWizardPageName.SaveAdjustment And BackButtonDisabled Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Three routes lead to Finish: any unapplied-payment adjustment, the save page when no card
    ''' payment is adjusted, and the refund page. Like CanNext, the save-page branch rewrites
    ''' WizardInformationMessage each time it is evaluated.
    ''' </summary>
    Public Overrides ReadOnly Property CanFinish As Boolean
        Get
            Dim bolCanFinish As Boolean = False
            If WizardIsOnSummaryPage Then
                Return False
            ElseIf UnappliedPaymentId > 0 Then
                Return True
            ElseIf WizardCurrentPageIndex = EnumWizardPageName.SaveAdjustment And Not CreditCardPaymentAdjusted Then
                Dim blnNoZeroAdjust As Boolean = False
                ' mobj_SelectedAdjustmentType starts as a new object, so this test fails only
                ' after SelectedAdjustmentType has been set to Nothing.
                If Me.mobj_AdjustmentSourceTransactionsCollection.Count > 0 And mobj_SelectedAdjustmentType IsNot Nothing Then
                    Dim totalAdjustAmount As Double = 0
                    For Each objAdjSourceTrans As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                        If objAdjSourceTrans.AmountToAdjust <> 0 Then blnNoZeroAdjust = True
                        totalAdjustAmount = totalAdjustAmount + objAdjSourceTrans.AmountToAdjust
                    Next
                    If TotalAdjustmentAmount = totalAdjustAmount Then
                        WizardInformationMessage = ""
                        OnPropertyChanged("WizardInformationMessage")
                        If blnNoZeroAdjust Then
                            bolCanFinish = True
                        End If
                    Else
                        WizardInformationMessage = "Adjustment total does not match the line item totals."
                        OnPropertyChanged("WizardInformationMessage")
                    End If
                End If
                Return bolCanFinish
            ElseIf WizardCurrentPageIndex = EnumWizardPageName.SaveRefund Then
                If HasCreditCardTransactionsToRefund = True AndAlso _
                        mobj_CCTransactionsMarkedForRefundCollection.Count > 0 Then
                    Return True
                End If
                If HasNonRefundableCreditCardTransactions = True AndAlso _
                        mobj_AdjustmentSourceTransactionsCollection.Count > 0 Then
                    Return True
                End If
                If (mobj_AdjustmentSourceTransactionsCollection.Count > 0) Then
                    Return True
                End If
            End If
            Return bolCanFinish
        End Get
    End Property

    ''' <summary>
    ''' Defers entirely to the base class; UpdateValidationProperties still raises its notification
    ''' alongside the others.
    ''' </summary>
    Public Overrides ReadOnly Property SummaryCanFinish As Boolean
        Get
            Return MyBase.SummaryCanFinish
        End Get
    End Property

#End Region 'Wizard

#Region "Properties"

    ''' <summary>
    ''' Shared list of adjustable transactions for the loaded invoice or payment. Each collection in
    ''' this region is paired with a CollectionViewSource whose View is what the UI binds to, and
    ''' that View is Nothing until Source is assigned in the matching load method.
    ''' </summary>
    Private mobj_AdjustmentSourceTransactionsCollection As New WC_ObservableCollection(Of WC_AdjustmentSourceTransaction)
    Private mobj_AdjustmentSourceTransactionsCollectionViewSource As New CollectionViewSource
    Public ReadOnly Property AdjustmentSourceTransactionsCollectionView As CollectionView
        Get
            Return mobj_AdjustmentSourceTransactionsCollectionViewSource.View
        End Get
    End Property

    ''' <summary>
    ''' Adjustment types loaded once in the constructor; the view's CurrentItem is the type used
    ''' when saving.
    ''' </summary>
    Private mobj_AdjustmentTypesCollection As New WC_ObservableCollection(Of WC_AdjustmentType)
    Private mobj_AdjustmentTypesCollectionViewSource As New CollectionViewSource
    Public ReadOnly Property AdjustmentTypesCollectionView As CollectionView
        Get
            Return mobj_AdjustmentTypesCollectionViewSource.View
        End Get
    End Property
    ''' <summary>
    ''' Invoices of the selected profile within the date window, loaded by
    ''' GetInvoicesBySelectedProfile and sorted highest invoice number first.
    ''' </summary>
    Private mobj_InvoicesInSelectedProfileCollection As New WC_ObservableCollection(Of WC_Invoice)
    Private mobj_InvoicesInSelectedProfileCollectionViewSource As New CollectionViewSource
    Public ReadOnly Property InvoicesInSelectedProfileCollectionView As CollectionView
        Get
            Return mobj_InvoicesInSelectedProfileCollectionViewSource.View
        End Get
    End Property
    ''' <summary>
    ''' Results of the profile name search, optionally narrowed through the view by
    ''' ProfileSearchFilter.
    ''' </summary>
    Private mobj_ProfileSearchResultsCollection As New WC_ObservableCollection(Of WC_Profile)
    Private mobj_ProfileSearchResultsCollectionViewSource As New CollectionViewSource
    Public ReadOnly Property ProfileSearchResultsCollectionView As CollectionView
        Get
            Return mobj_ProfileSearchResultsCollectionViewSource.View
        End Get
    End Property
    ''' <summary>
    ''' Replacing the collection here does not reassign the view source, so
    ''' ProfileSearchResultsCollectionView keeps showing the old collection until one of the
    ''' GetProfilesByOrgName overloads sets Source.
    ''' </summary>
    Public Property ProfileSearchResultsCollection As WC_ObservableCollection(Of WC_Profile)
        Get
            Return mobj_ProfileSearchResultsCollection
        End Get
        Set(value As WC_ObservableCollection(Of WC_Profile))
            mobj_ProfileSearchResultsCollection = value
            UpdateSearchProperties()
        End Set
    End Property

    ''' <summary>
    ''' Card transactions found refundable by GetCreditCardTransactions, each with its
    ''' AmountToRefund already filled in.
    ''' </summary>
    Private mobj_CCRefundTransactionCollection As New WC_ObservableCollection(Of WC_CreditCardTransaction)
    Private mobj_CCRefundTransactionCollectionViewSource As New CollectionViewSource
    ReadOnly Property CCRefundTransactionCollectionView As CollectionView
        Get
            Return mobj_CCRefundTransactionCollectionViewSource.View
        End Get
    End Property

    ''' <summary>
    ''' View over the source lines whose card transactions could not be refunded; its Source is
    ''' assigned in GetCreditCardTransactions.
    ''' </summary>
    Private mobj_NonRefundableCreditCardCollectionViewSource As New CollectionViewSource
    ReadOnly Property NonRefundableCreditCardCollectionView As CollectionView
        Get
            Return mobj_NonRefundableCreditCardCollectionViewSource.View
        End Get
    End Property

    ''' <summary>
    ''' The transactions DoCreditCardRefunds will actually refund. It is filled through
    ''' AddCCTransactionToBeRefunded, which GetAdjustmentSourceTransactions also calls on the
    ''' unapplied-payment path, and it is cleared by GetCreditCardTransactions.
    ''' </summary>
    Private mobj_CCTransactionsMarkedForRefundCollection As New WC_ObservableCollection(Of WC_CreditCardTransaction)
    ''' <summary>
    ''' Despite its name this returns the collection itself, not a view. Setting it swaps the
    ''' collection DoCreditCardRefunds will use and refreshes the validation properties.
    ''' </summary>
    Public Property CCTransactionsMarkedForRefundCollectionView As WC_ObservableCollection(Of WC_CreditCardTransaction)
        Get
            Return mobj_CCTransactionsMarkedForRefundCollection
        End Get
        Set(value As WC_ObservableCollection(Of WC_CreditCardTransaction))
            mobj_CCTransactionsMarkedForRefundCollection = value
            UpdateValidationProperties()
            OnPropertyChanged("CCTransactionsMarkedForRefundCollectionView")
        End Set
    End Property
    ''' <summary>
    ''' IndexOf guards against adding the same transaction twice, so marking it twice still refunds
    ''' it once; validation is re-raised either way so CanFinish on the refund page re-evaluates.
    ''' </summary>
    Public Sub AddCCTransactionToBeRefunded(ByVal trans As WC_CreditCardTransaction)
        If mobj_CCTransactionsMarkedForRefundCollection.IndexOf(trans) < 0 Then
            mobj_CCTransactionsMarkedForRefundCollection.Add(trans)
        End If
        UpdateValidationProperties()
    End Sub
    ''' <summary>
    ''' Removing a transaction that is not marked leaves the collection unchanged, but validation is
    ''' still re-raised.
    ''' </summary>
    Public Sub RemoveCCTransactionToBeRefunded(ByVal trans As WC_CreditCardTransaction)
        mobj_CCTransactionsMarkedForRefundCollection.Remove(trans)
        UpdateValidationProperties()
    End Sub

    Private mobj_NonRefundableCreditCardCollection As New WC_ObservableCollection(Of WC_AdjustmentSourceTransaction)

    ''' <summary>
    ''' Adds to the source transaction collection, not to the non-refundable list, so the line
    ''' becomes one that DoAdjustments saves; a line already present is not added again.
    ''' </summary>
    Public Sub AddNonRefundableToBeAdjusted(ByVal trans As WC_AdjustmentSourceTransaction)
        If Me.mobj_AdjustmentSourceTransactionsCollection.IndexOf(trans) < 0 Then
            Me.mobj_AdjustmentSourceTransactionsCollection.Add(trans)
        End If
        Me.UpdateValidationProperties()
    End Sub
    ''' <summary>
    ''' Takes the line out of the source transactions, so its adjustment is no longer saved and it
    ''' no longer counts in the line-sum checks.
    ''' </summary>
    Public Sub RemoveNonRefundableToBeAdjusted(ByVal trans As WC_AdjustmentSourceTransaction)
        Me.mobj_AdjustmentSourceTransactionsCollection.Remove(trans)
        Me.UpdateValidationProperties()
    End Sub

#Region "Adjustment Type Properties"

    Private mbol_IsInvoiceAdjustment As Boolean = False
    ''' <summary>
    ''' The invoice and payment setters force the other two flags to the opposite of the new value,
    ''' while the unapplied setter changes only its own. Setting this True clears both others;
    ''' setting it False turns both others True, and TransactionTypeToAdjust then reports Payment
    ''' because it checks flags in invoice, payment, unapplied order.
    ''' </summary>
    Public Property IsInvoiceAdjustment As Boolean
        Get
            Return mbol_IsInvoiceAdjustment
        End Get
        Set(value As Boolean)
            mbol_IsInvoiceAdjustment = value
            mbol_IsPaymentAdjustment = Not value
            mbol_IsUnappliedPaymentAdjustment = Not value
            UpdateAdjustmentTypeProperties()
            Me.UpdateValidationProperties()
        End Set
    End Property

    Private mbol_IsPaymentAdjustment As Boolean = False
    ''' <summary>
    ''' Mirrors IsInvoiceAdjustment: True clears the invoice and unapplied flags, False sets both of
    ''' them.
    ''' </summary>
    Public Property IsPaymentAdjustment As Boolean
        Get
            Return mbol_IsPaymentAdjustment
        End Get
        Set(value As Boolean)
            mbol_IsPaymentAdjustment = value
            mbol_IsInvoiceAdjustment = Not value
            mbol_IsUnappliedPaymentAdjustment = Not value
            UpdateAdjustmentTypeProperties()
            Me.UpdateValidationProperties()
        End Set
    End Property
    Private mbol_IsUnappliedPaymentAdjustment As Boolean = False
    ''' <summary>
    ''' This setter leaves the invoice and payment flags alone, so a previously set invoice or
    ''' payment flag still takes precedence in TransactionTypeToAdjust, DoAdjustments and
    ''' GetAdjustmentSourceTransactions.
    ''' </summary>
    Public Property IsUnappliedPaymentAdjustment As Boolean
        Get
            Return mbol_IsUnappliedPaymentAdjustment

        End Get
        Set(value As Boolean)
            mbol_IsUnappliedPaymentAdjustment = value
            UpdateAdjustmentTypeProperties()
            Me.UpdateValidationProperties()

        End Set
    End Property
    ''' <summary>
    ''' Picks the article from the first letter of TransactionTypeToAdjust: Invoice gives "Adjust
    ''' an", Payment and Unapplied Payment give "Adjust a", and Undefined gives "Adjust an".
    ''' </summary>
    Public ReadOnly Property HeaderTextByTransactionType As String
        Get
            If Me.TransactionTypeToAdjust <> String.Empty Then
                Select Case UCase(Left(Me.TransactionTypeToAdjust, 1))
                    Case "A", "E", "I", "O", "U"
                        Return "Adjust an"
                    Case Else
                        Return "Adjust a"
                End Select
            Else
                Return "Adjust a"
            End If
        End Get
    End Property
    ''' <summary>
    ''' Flag precedence is invoice, then payment, then unapplied; with none set it returns
    ''' Undefined.
    ''' </summary>
    Public ReadOnly Property TransactionTypeToAdjust As String
        Get
            If mbol_IsInvoiceAdjustment Then
                Return "Invoice"
            ElseIf mbol_IsPaymentAdjustment Then
                Return "Payment"
            ElseIf mbol_IsUnappliedPaymentAdjustment Then
                Return "Unapplied Payment"
            Else
                Return "Undefined"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Names the opposite side of the chosen kind: invoice adjustments show Payment, payment
    ''' adjustments show Line item, and unapplied payments or no choice show Undefined.
    ''' </summary>
    Public ReadOnly Property TransactionTypeToAdjustTextReverse
        Get
            Dim strTransactionToAdjust As String = "Undefined"
            If mbol_IsInvoiceAdjustment Then
                strTransactionToAdjust = "Payment"
            ElseIf mbol_IsPaymentAdjustment Then
                strTransactionToAdjust = "Line item"
            End If
            Return strTransactionToAdjust
        End Get
    End Property

    ''' <summary>
    ''' Label for the transactions being adjusted; it is also embedded in the no-transactions
    ''' message from GetAdjustmentSourceTransactions.
    ''' </summary>
    Public ReadOnly Property TransactionTypeToAdjustText As String
        Get
            Dim strTransactionToAdjust As String = "Undefined"
            If mbol_IsInvoiceAdjustment Then
                strTransactionToAdjust = "Line Item"
            ElseIf mbol_IsPaymentAdjustment Then
                strTransactionToAdjust = "Payment"
            ElseIf mbol_IsUnappliedPaymentAdjustment Then
                strTransactionToAdjust = "Unapplied Payment"
            End If
            Return strTransactionToAdjust
        End Get
    End Property

    ''' <summary>
    ''' True only on the invoice-number path once a profile has been resolved from the invoice; it
    ''' also hides the profile result list through ShowProfileSearchResults.
    ''' </summary>
    Public ReadOnly Property ShowInvoiceSummary As Boolean
        Get
            Dim bolShowInvoice As Boolean = False
            If FindByInvoiceNumber = True And SelectedProfileName <> "" Then
                bolShowInvoice = True
            End If
            Return bolShowInvoice
        End Get
    End Property

#End Region 'Adjustment Type Properties

#Region "Search Properties"

    ''' <summary>
    ''' The search text is read by the profile search, by the live filter predicate and by the
    ''' numeric check CanNext applies on the invoice-number path.
    ''' </summary>
    Private mstr_QuickSearchText As String = ""
    Public Property QuickSearchText As String
        Get
            Return mstr_QuickSearchText
        End Get
        Set(value As String)
            mstr_QuickSearchText = value
            Me.UpdateSearchProperties()
        End Set
    End Property
    ''' <summary>
    ''' Counts the view, not the raw collection, so with filtering on it reflects only matching
    ''' profiles; before any Source is set the view is Nothing and this returns False.
    ''' </summary>
    Public ReadOnly Property ProfileSearchHasResults As Boolean
        Get
            If ProfileSearchResultsCollectionView IsNot Nothing Then
                Return ProfileSearchResultsCollectionView.Count > 0
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' The result list is shown when there is at least one result and the invoice summary is not
    ''' displayed.
    ''' </summary>
    Public ReadOnly Property ShowProfileSearchResults As Boolean
        Get
            Dim bolShow As Boolean = False
            If ProfileSearchHasResults = True And ShowInvoiceSummary = False Then
                bolShow = True
            End If
            Return bolShow
        End Get
    End Property

    ''' <summary>
    ''' Turning filtering on installs ProfileSearchFilter once and refreshes; turning it on again
    ''' only refreshes, which re-applies the current QuickSearchText because the predicate reads the
    ''' field on every call. Turning it off removes the filter only when there are results in the
    ''' collection.
    ''' </summary>
    Private mbol_FilterProfileSearchResults As Boolean = False
    Public Property FilterProfileSearchResults As Boolean
        Get
            Return mbol_FilterProfileSearchResults
        End Get
        Set(value As Boolean)
            mbol_FilterProfileSearchResults = value
            If mbol_FilterProfileSearchResults Then
                If mobj_ProfileSearchResultsCollectionViewSource.View IsNot Nothing Then
                    If mobj_ProfileSearchResultsCollectionViewSource.View.Filter Is Nothing Then
                        mobj_ProfileSearchResultsCollectionViewSource.View.Filter =
                        New Predicate(Of Object)(AddressOf ProfileSearchFilter)
                        mobj_ProfileSearchResultsCollectionViewSource.View.Refresh()
                    Else
                        mobj_ProfileSearchResultsCollectionViewSource.View.Refresh()
                    End If
                End If
            Else
                If mobj_ProfileSearchResultsCollection.Count > 0 Then
                    mobj_ProfileSearchResultsCollectionViewSource.View.Filter = Nothing
                    mobj_ProfileSearchResultsCollectionViewSource.View.Refresh()
                End If
            End If
            UpdateSearchProperties()
        End Set
    End Property

#End Region 'Search Properties

#Region "LastActionProperties"

    ''' <summary>
    ''' The five last-action properties act as one radio group: each setter stores its value and
    ''' sets the other four to its negation. Writing True to one clears the rest, while writing
    ''' False to one sets all four others True. The group starts with LastActionCloseWizard True and
    ''' the rest False.
    ''' </summary>
    Private mbol_LastActionOppositeAdjustment As Boolean = False
    ''' <summary>
    ''' Holds the state of the LastActionOppositeAdjustment radio selector
    ''' </summary>
    Public Property LastActionOppositeAdjustment As Boolean
        Get
            Return mbol_LastActionOppositeAdjustment
        End Get
        Set(value As Boolean)
            mbol_LastActionOppositeAdjustment = value
            mbol_LastActionCloseWizard = Not value
            mbol_LastActionOpenInvoice = Not value
            mbol_LastActionViewTransaction = Not value
            mbol_LastActionMakeNewAdjustment = Not value
            Me.UpdateLastActionProperties()
        End Set
    End Property

    Private mbol_LastActionCloseWizard As Boolean = True
    ''' <summary>
    ''' Holds the state of the LastActionCloseWizard radio selector
    ''' </summary>
    Public Property LastActionCloseWizard As Boolean
        Get
            Return mbol_LastActionCloseWizard
        End Get
        Set(value As Boolean)
            mbol_LastActionCloseWizard = value
            mbol_LastActionOppositeAdjustment = Not value
            mbol_LastActionOpenInvoice = Not value
            mbol_LastActionViewTransaction = Not value
            mbol_LastActionMakeNewAdjustment = Not value
            Me.UpdateLastActionProperties()
        End Set
    End Property

    Private mbol_LastActionOpenInvoice As Boolean = False
    ''' <summary>
    ''' Holds the state of the LastActionOpenInvoice radio selector
    ''' </summary>
    Public Property LastActionOpenInvoice As Boolean
        Get
            Return mbol_LastActionOpenInvoice
        End Get
        Set(value As Boolean)
            mbol_LastActionOpenInvoice = value
            mbol_LastActionOppositeAdjustment = Not value
            mbol_LastActionCloseWizard = Not value
            mbol_LastActionViewTransaction = Not value
            mbol_LastActionMakeNewAdjustment = Not value
            Me.UpdateLastActionProperties()
        End Set
    End Property

    ''' <summary>
    ''' Exposed as LastActionViewTransactions, the name UpdateLastActionProperties notifies,
    ''' although the field name is singular.
    ''' </summary>
    Private mbol_LastActionViewTransaction As Boolean = False
    ''' <summary>
    ''' Holds the state of the LastActionViewTransaction radio selector
    ''' </summary>
    Public Property LastActionViewTransactions As Boolean
        Get
            Return mbol_LastActionViewTransaction
        End Get
        Set(value As Boolean)
            mbol_LastActionViewTransaction = value
            mbol_LastActionOppositeAdjustment = Not value
            mbol_LastActionCloseWizard = Not value
            mbol_LastActionMakeNewAdjustment = Not value
            mbol_LastActionOpenInvoice = Not value
            Me.UpdateLastActionProperties()
        End Set
    End Property

    Private mbol_LastActionMakeNewAdjustment As Boolean = False
    ''' <summary>
    ''' Holds the state of the LastActionMakeNewAdjustment radio selector
    ''' </summary>
    Public Property LastActionMakeNewAdjustment As Boolean
        Get
            Return mbol_LastActionMakeNewAdjustment
        End Get
        Set(value As Boolean)
            mbol_LastActionMakeNewAdjustment = value
            mbol_LastActionOppositeAdjustment = Not value
            mbol_LastActionViewTransaction = Not value
            mbol_LastActionCloseWizard = Not value
            mbol_LastActionOpenInvoice = Not value
            Me.UpdateLastActionProperties()
        End Set
    End Property

#End Region 'LastActionProperties

    ''' <summary>
    ''' Checked for Nothing by CanFinish; the type written to each adjustment comes from
    ''' AdjustmentTypesCollectionView.CurrentItem instead.
    ''' </summary>
    Private mobj_SelectedAdjustmentType As New WC_AdjustmentType
    Public Property SelectedAdjustmentType As WC_AdjustmentType
        Get
            Return mobj_SelectedAdjustmentType
        End Get
        Set(value As WC_AdjustmentType)
            mobj_SelectedAdjustmentType = value
            OnPropertyChanged("SelectedAdjustmentType")
        End Set
    End Property
    Private mbol_FindByInvoiceNumber As Boolean = False
    ''' <summary>
    ''' Both search-mode setters keep the two flags as opposites, so exactly one is True once either
    ''' has been set; until then both start False and CanNext on the find page returns False.
    ''' </summary>
    Public Property FindByInvoiceNumber As Boolean
        Get
            Return mbol_FindByInvoiceNumber
        End Get
        Set(value As Boolean)
            mbol_FindByInvoiceNumber = value
            mbol_FindByProfileID = Not value
            UpdateSearchProperties()
            UpdateValidationProperties()

        End Set
    End Property
    Private mbol_FindByProfileID As Boolean = False
    Public Property FindByProfileID As Boolean
        Get
            Return mbol_FindByProfileID
        End Get
        Set(value As Boolean)
            mbol_FindByProfileID = value
            mbol_FindByInvoiceNumber = Not value
            UpdateSearchProperties()
            UpdateValidationProperties()

        End Set
    End Property
    Private mbol_LookUpInvoiceNumber As Boolean = False
    Private mbol_LookupProfileID As Boolean = False
    Private mobj_SelectedProfile As New WC_Profile
    ''' <summary>
    ''' Picking a profile drops any selected invoice by writing the fields directly, skipping the
    ''' invoice lookup the SelectedInvoiceNum setter would do, and resets the invoice date window to
    ''' run from 12 months before now to 6 months after.
    ''' </summary>
    Public Property SelectedProfile As WC_Profile
        Get
            Return mobj_SelectedProfile
        End Get
        Set(value As WC_Profile)
            mobj_SelectedProfile = value
            mobj_SelectedInvoice = Nothing
            mint_SelectedInvoiceNum = 0
            FindInvoicesStartDate = DateAdd(DateInterval.Month, -12, Date.Now)
            FindInvoicesEndDate = DateAdd(DateInterval.Month, 6, Date.Now)
            UpdateInvoiceProperties()
            UpdateProfileProperties()
            UpdateSearchProperties()
            UpdateValidationProperties()
        End Set
    End Property
    ''' <summary>
    ''' Returns 0 when there is no profile, since Nothing converts to 0 for Integer. A positive
    ''' value loads the profile through WC_ProfileManager while zero or a negative value clears it;
    ''' either way the invoice choice and the date window are reset as in SelectedProfile.
    ''' </summary>
    Public Property SelectedProfileID As Integer
        Get
            If SelectedProfile IsNot Nothing Then
                Return SelectedProfile.ProfileId
            Else
                Return Nothing
            End If
        End Get
        Set(value As Integer)
            If value > 0 Then
                mobj_SelectedProfile = WC_ProfileManager.GetProfile(value, "")
            Else
                mobj_SelectedProfile = Nothing
            End If
            FindInvoicesStartDate = DateAdd(DateInterval.Month, -12, Date.Now)
            FindInvoicesEndDate = DateAdd(DateInterval.Month, 6, Date.Now)
            mobj_SelectedInvoice = Nothing
            mint_SelectedInvoiceNum = 0
            UpdateInvoiceProperties()
            UpdateProfileProperties()
            UpdateSearchProperties()
            UpdateValidationProperties()
        End Set
    End Property
    Private mobj_SelectedInvoice As New WC_Invoice
    ''' <summary>
    ''' Writes are ignored unless the wizard is on the find or invoice selector page, so a binding
    ''' that pushes a value on a later page cannot change the invoice being adjusted. On the
    ''' invoice-number path the profile is re-read from the invoice's ProfileID.
    ''' </summary>
    Public Property SelectedInvoice As WC_Invoice
        Get
            Return mobj_SelectedInvoice
        End Get
        Set(value As WC_Invoice)
            If WizardCurrentPageIndex = EnumWizardPageName.InvoiceSelector Or WizardCurrentPageIndex = EnumWizardPageName.FindTransaction Then
                mobj_SelectedInvoice = value
                If mobj_SelectedInvoice IsNot Nothing Then
                    mint_SelectedInvoiceNum = mobj_SelectedInvoice.InvoiceNum
                Else
                    mint_SelectedInvoiceNum = 0
                End If
                If FindByInvoiceNumber = True And mobj_SelectedInvoice IsNot Nothing Then
                    mobj_SelectedProfile = WC_ProfileManager.GetProfile(mobj_SelectedInvoice.ProfileID, "")
                End If
                UpdateInvoiceProperties()
                UpdateProfileProperties()
                UpdateSearchProperties()
                UpdateValidationProperties()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Default invoice search window runs from 12 months ago to 6 months ahead, computed when the
    ''' view model is created and again whenever the profile changes.
    ''' </summary>
    Private mdte_FindInvoicesStartDate As Date = DateAdd(DateInterval.Month, -12, Date.Now)
    Public Property FindInvoicesStartDate As Date
        Get
            Return mdte_FindInvoicesStartDate
        End Get
        Set(value As Date)
            mdte_FindInvoicesStartDate = value
            OnPropertyChanged("FindInvoicesStartDate")
        End Set
    End Property
    Private mdte_FindInvoicesEndDate As Date = DateAdd(DateInterval.Month, 6, Date.Now)
    Public Property FindInvoicesEndDate As Date
        Get
            Return mdte_FindInvoicesEndDate
        End Get
        Set(value As Date)
            mdte_FindInvoicesEndDate = value
            OnPropertyChanged("FindInvoicesEndDate")
        End Set
    End Property
    ''' <summary>
    ''' ReportName drives both CanNext on the find page and ShowInvoiceSummary, so an empty name
    ''' behaves like no profile in both places.
    ''' </summary>
    Public ReadOnly Property SelectedProfileName As String
        Get
            If SelectedProfile IsNot Nothing Then
                Return SelectedProfile.ReportName
            Else
                Return String.Empty
            End If
        End Get
    End Property
    Private mint_SelectedInvoiceNum As Integer = 0
    ''' <summary>
    ''' Gets the invoice number from the selected invoice
    ''' </summary>
    Public Property SelectedInvoiceNum As Integer
        Get
            Return mint_SelectedInvoiceNum
        End Get
        Set(value As Integer)
            ' Every write reloads the invoice from the database, even when the number is unchanged
            ' or 0. On the invoice-number path the profile is re-read from that invoice's
            ' ProfileID; if the lookup returns Nothing, reading ProfileID throws.
            Dim invoiceMgr As New WC_InvoiceManager("")
            mint_SelectedInvoiceNum = value
            mobj_SelectedInvoice = invoiceMgr.GetInvoiceByInvoiceNum(mint_SelectedInvoiceNum, "")
            If FindByInvoiceNumber Then
                mobj_SelectedProfile = WC_ProfileManager.GetProfile(mobj_SelectedInvoice.ProfileID, "")
            End If
            UpdateInvoiceProperties()
            UpdateProfileProperties()
            UpdateSearchProperties()
            UpdateValidationProperties()
        End Set
    End Property

    ''' <summary>
    ''' A positive value switches the wizard into unapplied-payment mode: CanFinish allows Finish,
    ''' the source-line load uses it to override amounts, CalculateNewTotalAdjustmentAmount stops
    ''' recomputing the header, and the header setter applies its clamp or ignores writes. The
    ''' setter raises no notification.
    ''' </summary>
    Private mint_UnappliedPaymentId As Integer = 0
    Public Property UnappliedPaymentId As Integer
        Get
            Return mint_UnappliedPaymentId
        End Get
        Set(value As Integer)
            mint_UnappliedPaymentId = value
        End Set
    End Property

    ''' <summary>
    ''' Matters only in unapplied-payment mode: False makes the TotalAdjustmentAmount setter ignore
    ''' every write, while True lets the single-line clamp run and lets WizardOnNewPageCommand load
    ''' source lines on the save page.
    ''' </summary>
    Private mbol_EnableAdjustmentTotalEdit As Boolean = True
    Public Property EnableAdjustmentTotalEdit As Boolean
        Get
            Return mbol_EnableAdjustmentTotalEdit
        End Get
        Set(value As Boolean)
            mbol_EnableAdjustmentTotalEdit = value
        End Set
    End Property

    ''' <summary>
    ''' When True, GetAdjustmentSourceTransactions marks the card transaction linked to the
    ''' unapplied payment for a refund of the whole unapplied amount.
    ''' </summary>
    Private mbol_RefundUnappliedPaymentCreditCardTransaction As Boolean = False

    Public Property RefundUnappliedPaymentCreditCardTransaction As Boolean
        Get
            Return mbol_RefundUnappliedPaymentCreditCardTransaction
        End Get
        Set(value As Boolean)
            mbol_RefundUnappliedPaymentCreditCardTransaction = value
        End Set
    End Property

    ''' <summary>
    ''' True only when both a profile and an invoice are chosen.
    ''' </summary>
    Public ReadOnly Property HasSelectedInvoiceNum As Boolean
        Get
            Return Me.SelectedProfileID > 0 And SelectedInvoiceNum > 0
        End Get
    End Property
    ''' <summary>
    ''' With no invoice this returns Nothing as a Date, which is the default value of midnight on
    ''' 1/1/0001.
    ''' </summary>
    Public ReadOnly Property SelectedInvoiceDateDue As Date
        Get
            Dim stfNoDate As Date = Nothing
            stfNoDate = Nothing
            If mobj_SelectedInvoice IsNot Nothing Then
                stfNoDate = mobj_SelectedInvoice.DateDue
            End If
            Return stfNoDate
        End Get
    End Property
    Public ReadOnly Property SelectedInvoiceDate As Date
        Get
            Dim stfNoDate As Date = Nothing
            stfNoDate = Nothing
            If mobj_SelectedInvoice IsNot Nothing Then
                stfNoDate = mobj_SelectedInvoice.InvoiceDate
            End If
            Return stfNoDate
        End Get
    End Property
    ''' <summary>
    ''' Returns 0 when no invoice is selected, as the amount-paid property below does too.
    ''' </summary>
    Public ReadOnly Property SelectedInvoiceTotalCost As Double
        Get
            Dim dblTotalCost As Double = 0
            If mobj_SelectedInvoice IsNot Nothing Then
                dblTotalCost = mobj_SelectedInvoice.TotalCost
            End If
            Return dblTotalCost
        End Get
    End Property
    Public ReadOnly Property SelectedInvoiceAmountPaid As Double
        Get
            Dim dblPaidAmount As Double = 0
            If mobj_SelectedInvoice IsNot Nothing Then
                dblPaidAmount = mobj_SelectedInvoice.AmountPaid
            End If
            Return dblPaidAmount
        End Get
    End Property
    ''' <summary>
    ''' Set while the header total writes line amounts, so PropertyValueChanged does not recompute
    ''' the header from each partially updated line.
    ''' </summary>
    Private mbol_IsUpdatingLineItemAmountsFromHeader As Boolean = False
    Private mdbl_TotalAdjustmentAmount As Double = 0
    ''' <summary>
    ''' Writing the header spreads it over the source lines. With several lines its absolute value
    ''' is handed out greedily in collection order, each line capped at its
    ''' AdjustedTransactionAmountRemaining and given the header's sign: -70 over remaining 50, 40
    ''' and 30 gives -50, -20 and 0. If the total exceeds the sum, as 200 over 50, 40 and 30, the
    ''' lines get 50, 40 and 30, the 80 left over is placed nowhere, and CanFinish reports a
    ''' mismatch. With no lines only the header value is stored.
    ''' </summary>
    Public Property TotalAdjustmentAmount As Double
        Get
            Return mdbl_TotalAdjustmentAmount
        End Get
        Set(value As Double)
            ' In unapplied-payment mode with total editing off the write is dropped entirely, with
            ' no notification, leaving the header at the value set while loading.
            If Not (UnappliedPaymentId > 0 And EnableAdjustmentTotalEdit = False) Then
                mbol_IsUpdatingLineItemAmountsFromHeader = True
                mdbl_TotalAdjustmentAmount = value

                Dim dbl_ApplyCredits As Double = 0
                Dim bol_IsCredit As Boolean = False
                If mdbl_TotalAdjustmentAmount < 0 Then
                    bol_IsCredit = True
                End If

                If bol_IsCredit = False Then
                    dbl_ApplyCredits = mdbl_TotalAdjustmentAmount
                Else
                    dbl_ApplyCredits = mdbl_TotalAdjustmentAmount * -1
                End If
                'need to loop through all the mobj_AdjustmentSourceTransactionsCollection and adjust each line item


                If mobj_AdjustmentSourceTransactionsCollection.Count > 1 Then

                    For Each objAdjSourceTrans As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                        Dim adjustmentAmt As Double = 0
                        If dbl_ApplyCredits >= objAdjSourceTrans.AdjustedTransactionAmountRemaining Then
                            adjustmentAmt = objAdjSourceTrans.AdjustedTransactionAmountRemaining
                        Else
                            adjustmentAmt = dbl_ApplyCredits
                        End If
                        If bol_IsCredit = False Then
                            objAdjSourceTrans.AmountToAdjust = adjustmentAmt
                        Else
                            objAdjSourceTrans.AmountToAdjust = adjustmentAmt * -1
                        End If
                        dbl_ApplyCredits -= adjustmentAmt

                    Next
                ElseIf mobj_AdjustmentSourceTransactionsCollection.Count = 1 Then
                    ' A single line takes the header value as is, with no cap, except in
                    ' unapplied-payment mode with editing on: remaining becomes the original plus
                    ' the negative amount, floored at 0, and a write-off larger than the original
                    ' is clamped. Original 100 with a header of -130 gives remaining 0 and both
                    ' amount and header -100; a header of -40 gives remaining 60.
                    For Each objAdjSourceTrans As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                        objAdjSourceTrans.AmountToAdjust = mdbl_TotalAdjustmentAmount
                        If UnappliedPaymentId > 0 And EnableAdjustmentTotalEdit = True Then

                            objAdjSourceTrans.AdjustedTransactionAmountRemaining = objAdjSourceTrans.OriginalTransactionAmount - ((-1) * objAdjSourceTrans.AmountToAdjust)
                            If objAdjSourceTrans.AdjustedTransactionAmountRemaining < 0 Then
                                objAdjSourceTrans.AdjustedTransactionAmountRemaining = 0
                            End If
                            If ((-1 * objAdjSourceTrans.AmountToAdjust) > objAdjSourceTrans.OriginalTransactionAmount) Then
                                objAdjSourceTrans.AmountToAdjust = -1 * objAdjSourceTrans.OriginalTransactionAmount
                                mdbl_TotalAdjustmentAmount = objAdjSourceTrans.AmountToAdjust
                            End If
                        End If

                    Next
                End If
                ' Notification is raised while the flag is still set, so any PropertyValueChanged
                ' calls caused by the line writes above see the flag and skip recalculation.
                OnPropertyChanged("TotalAdjustmentAmount")
                Me.UpdateValidationProperties()
                mbol_IsUpdatingLineItemAmountsFromHeader = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds the header from the lines by writing the field, not the property, so nothing is
    ''' redistributed; lines of -40 and -30 give -70. It is skipped in unapplied-payment mode so the
    ''' loaded or clamped header is kept.
    ''' </summary>
    Public Sub CalculateNewTotalAdjustmentAmount()
        If UnappliedPaymentId <= 0 Then
            Dim adjustmentSum As Double = 0

            If mobj_AdjustmentSourceTransactionsCollection.Count > 0 Then
                For Each transaction As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                    adjustmentSum = adjustmentSum + transaction.AmountToAdjust
                Next
            End If
            mdbl_TotalAdjustmentAmount = adjustmentSum
            OnPropertyChanged("TotalAdjustmentAmount")
            Me.UpdateValidationProperties()
        End If
    End Sub

    ''' <summary>
    ''' Copied to AdjustmentDate of every saved adjustment, while AdjustmentApplyDate below is
    ''' copied to ApplyDate; both default to the day the view model is created.
    ''' </summary>
    Private mdte_AdjustmentDate As Date = Date.Today
    Public Property AdjustmentDate As Date
        Get
            Return mdte_AdjustmentDate
        End Get
        Set(value As Date)
            mdte_AdjustmentDate = value
            OnPropertyChanged("AdjustmentDate")
        End Set
    End Property
    Private mdte_AdjustmentApplyDate As Date = Date.Today
    Public Property AdjustmentApplyDate As Date
        Get
            Return mdte_AdjustmentApplyDate
        End Get
        Set(value As Date)
            mdte_AdjustmentApplyDate = value
            OnPropertyChanged("AdjustmentApplyDate")
        End Set
    End Property

    ''' <summary>
    ''' Copied to Descr of every saved adjustment and used as RefundReason for each refundable card
    ''' transaction found by GetCreditCardTransactions.
    ''' </summary>
    Private mstr_AdjustmentDescr As String = ""
    Public Property AdjustmentDescr As String
        Get
            Return mstr_AdjustmentDescr
        End Get
        Set(value As String)
            mstr_AdjustmentDescr = value
            OnPropertyChanged("AdjustmentDescr")
        End Set
    End Property

    Dim mstr_FirstRevenueItem As String = ""

#End Region 'Properties

#Region "Data Access Methods"

    ''' <summary>
    ''' Set by GetHasRemainingTransactions; this setter and the payments one below raise no
    ''' notification.
    ''' </summary>
    Dim mbol_HasLineItemsRemaining As Boolean = False
    Public Property HasLineItemsRemaining As Boolean
        Get
            Return mbol_HasLineItemsRemaining
        End Get
        Set(value As Boolean)
            mbol_HasLineItemsRemaining = value
        End Set
    End Property
    Private mbol_HasPaymentsRemaining As Boolean = False
    Public Property HasPaymentsRemaining As Boolean
        Get
            Return mbol_HasPaymentsRemaining
        End Get
        Set(value As Boolean)
            mbol_HasPaymentsRemaining = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the database on every access. It adds line-item amounts and their adjustments as the
    ''' invoice total, and the amount paid plus payment adjustments as the paid total; when the
    ''' invoice has payments and the two differ, it refreshes HasLineItemsRemaining and
    ''' HasPaymentsRemaining and reports whether the opposite side has anything left. Lines of 100
    ''' with -10 adjusted make 90 against 80 paid, so an invoice adjustment returns
    ''' HasPaymentsRemaining. Equal totals or no payments give False.
    ''' </summary>
    Public ReadOnly Property HasOppositeAdjustmentTransactions As Boolean
        Get
            Dim bolHasAdjustments As Boolean = False
            Dim dblTransactionTotalAmount As Double = 0
            Dim dblAdjustedAmount As Double = 0
            Dim dblPaymentAdjustAmount As Double = 0

            Dim mgr_Invoice As New WC_InvoiceManager("")
            Dim mgr_Adjustment As New WC_AdjustmentManager
            Dim mgr_Revenue As New WC_RevenueManager
            Dim objInvoice As New WC_Invoice
            objInvoice = mgr_Revenue.GetInvoiceAndLineItems(mint_SelectedInvoiceNum)
            Dim dblPaidAmount As Double = mgr_Invoice.GetAmountPaidForAnInvoice(objInvoice.InvoiceNum, Nothing, Nothing)
            Dim dblInvoiceTotalCost As Double = objInvoice.InvoiceLineItems.Select(Function(li) li.Amount).Sum
            Dim lst_LineItemIds As IEnumerable(Of Integer) = objInvoice.InvoiceLineItems.Select(Function(li) li.LineItemID)
            Dim lstAdjustments As List(Of WC_Adjustment) = mgr_Adjustment.GetAdjustmentsForInvoiceLineItems(lst_LineItemIds.ToList)
            Dim dblLineItemAdjustAmount As Double = lstAdjustments.Select(Function(adjustment) adjustment.AdjustmentAmount).Sum()
            Dim lstPayments As New List(Of WC_InvoicePayment)
            lstPayments = mgr_Revenue.GetInvoicePaymentsForLineitems(lst_LineItemIds.ToList)
            Dim lst_PaymentIds As IEnumerable(Of Integer) = lstPayments.Select(Function(payment) payment.PaymentID)
            If lstPayments.Count > 0 Then
                Dim lstPaymentAdjusts = mgr_Adjustment.GetAdjustmentsForInvoicePayments(lst_PaymentIds.ToList)
                dblPaymentAdjustAmount = lstPaymentAdjusts.Select(Function(payAdjustment) payAdjustment.AdjustmentAmount).Sum()
            End If

            dblTransactionTotalAmount = dblInvoiceTotalCost + dblLineItemAdjustAmount
            dblAdjustedAmount = dblPaidAmount + dblPaymentAdjustAmount

            If lstPayments.Count > 0 AndAlso dblAdjustedAmount <> dblTransactionTotalAmount Then
                Me.GetHasRemainingTransactions()
                If Me.IsInvoiceAdjustment = True And Me.HasPaymentsRemaining = True Then
                    bolHasAdjustments = True
                ElseIf Me.IsPaymentAdjustment = True And Me.HasLineItemsRemaining = True Then
                    bolHasAdjustments = True
                End If
            End If

            Return bolHasAdjustments
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the refund lists from the source lines, first clearing all three card collections,
    ''' including anything marked earlier. Each fetched card transaction that is refundable and
    ''' dated within the last 120 days gets the description as its reason and, when the summed
    ''' request fits, an AmountToRefund of its absolute value. Lines -30 and -20 on one transaction
    ''' with RefundableAmount 60 give AmountToRefund 50; with RefundableAmount 40 the amount stays
    ''' as loaded, and if that is 0 both lines become non-refundable.
    ''' </summary>
    Public Sub GetCreditCardTransactions()
        mobj_CCRefundTransactionCollection.Clear()
        mobj_CCTransactionsMarkedForRefundCollection.Clear()
        mobj_NonRefundableCreditCardCollection.Clear()
        If CreditCardPaymentAdjusted Then
            Dim mgr_CCTrans As New WC_CreditCardTransactionManager()
            Dim interestedTransaction As New List(Of Integer)()
            Dim foundRefunds As New List(Of WC_CreditCardTransaction)
            Dim foundNonRefunds As New List(Of WC_CreditCardTransaction)
            Dim hasCcTransactions As Boolean = False

            For Each transaction As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                If transaction.AmountToAdjust < 0 And transaction.CreditCardType = True Then
                    ' A card transaction shared by several lines is added once per line, so the id
                    ' list can hold duplicates.
                    interestedTransaction.Add(transaction.CreditCardTransactionID)
                    hasCcTransactions = True
                End If
            Next

            If hasCcTransactions = True Then
                foundRefunds = mgr_CCTrans.GetCC_TransactionList(interestedTransaction)
                For Each found As WC_CreditCardTransaction In foundRefunds
                    If found.IsRefundable = True Then
                        If found.TranDate > DateAdd(DateInterval.Day, -120, Date.Now) Then
                            found.RefundReason = AdjustmentDescr
                            Dim requestedAmount As Double = 0
                            For Each transaction As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                                ' Sums every line pointing at this card transaction, since several
                                ' adjusted lines may come from one charge.
                                If found.ID = transaction.CreditCardTransactionID Then
                                    requestedAmount = requestedAmount + transaction.AmountToAdjust
                                End If
                            Next 'transaction
                            If Math.Abs(requestedAmount) <= found.RefundableAmount Then
                                found.AmountToRefund = Math.Abs(requestedAmount)
                            End If

                        Else
                            found.RefundResultText = "Original transaction older than 90 days"
                        End If
                    End If
                    ' A refundable transaction with a positive amount goes to the refundable list;
                    ' otherwise every source line tied to it goes to the non-refundable list,
                    ' which CanFinish on the refund page also considers.
                    If found.IsRefundable = True And found.AmountToRefund > 0 Then
                        mobj_CCRefundTransactionCollection.Add(found)
                    Else
                        For Each transaction As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                            If found.ID = transaction.CreditCardTransactionID Then
                                mobj_NonRefundableCreditCardCollection.Add(transaction)
                            End If
                        Next 'transaction
                    End If
                Next 'found

            End If 'hasCcTransactions
            ' Sources are reassigned even when nothing was found, so the views exist over empty
            ' lists; the notifications fire only inside this branch.
            mobj_CCRefundTransactionCollectionViewSource.Source = mobj_CCRefundTransactionCollection
            mobj_NonRefundableCreditCardCollectionViewSource.Source = mobj_NonRefundableCreditCardCollection

            OnPropertyChanged("CCRefundTransactionCollectionView")
            OnPropertyChanged("CCTransactionsMarkedForRefundCollectionView")
            OnPropertyChanged("NonRefundableCreditCardCollectionView")
            OnPropertyChanged("HasCreditCardTransactionsToRefund")
            OnPropertyChanged("HasNonRefundableCreditCardTransactions")
            OnPropertyChanged("HasRefundableCreditCardTransactions")
        End If

    End Sub

    ''' <summary>
    ''' Searches by organization name using the current text and replaces the results. Handlers are
    ''' detached from the old profiles first; with empty text no search runs and the old results
    ''' stay in the collection.
    ''' </summary>
    Public Sub GetProfilesByOrgName()
        If mobj_ProfileSearchResultsCollection.Count > 0 Then
            For Each objprofile As WC_Profile In mobj_ProfileSearchResultsCollection
                RemoveHandler objprofile.PropertyChanged, AddressOf PropertyValueChanged
            Next
        End If
        If Me.QuickSearchText <> "" Then
            Dim mgr_Profile As New WC_ProfileManager
            mobj_ProfileSearchResultsCollection.Clear()
            For Each objProfile As WC_Profile In mgr_Profile.GetProfilesByOrgName(Me.mstr_QuickSearchText)
                mobj_ProfileSearchResultsCollection.Add(objProfile)
            Next
            mobj_ProfileSearchResultsCollectionViewSource.Source = mobj_ProfileSearchResultsCollection
            UpdateSearchProperties()
        End If
    End Sub

    ''' <summary>
    ''' Loads results supplied by the caller instead of querying. An empty list leaves the
    ''' collection emptied and the view source as it was, while a non-empty one fills the collection
    ''' and attaches it as Source.
    ''' </summary>
    Public Sub GetProfilesByOrgName(ByVal objProfiles As List(Of WC_Profile))
        If mobj_ProfileSearchResultsCollection.Count > 0 Then
            For Each objprofile As WC_Profile In mobj_ProfileSearchResultsCollection
                RemoveHandler objprofile.PropertyChanged, AddressOf PropertyValueChanged
            Next
            mobj_ProfileSearchResultsCollection.Clear()
        End If
        If objProfiles.Count > 0 Then
            For Each objProfile As WC_Profile In objProfiles
                mobj_ProfileSearchResultsCollection.Add(objProfile)
            Next
            mobj_ProfileSearchResultsCollectionViewSource.Source = mobj_ProfileSearchResultsCollection
        End If
        UpdateSearchProperties()
    End Sub


    ''' <summary>
    ''' Empties the results in place; the view source still points at the same collection, so the
    ''' bound view becomes empty too.
    ''' </summary>
    Public Sub ClearProfileSearchResults()
        If mobj_ProfileSearchResultsCollection.Count > 0 Then
            mobj_ProfileSearchResultsCollection.Clear()
        End If
        UpdateSearchProperties()
    End Sub
    ''' <summary>
    ''' Case-insensitive substring match of the current search text against OrgName, ASF and
    ''' ReportName; a profile passes when any of the three contains it.
    ''' </summary>
    Private Function ProfileSearchFilter(ByVal item As Object) As Boolean
        Dim objProfile As New WC_Profile
        objProfile = CType(item, WC_Profile)
        If objProfile.OrgName.ToLower().Contains(Me.mstr_QuickSearchText.ToLower()) Or
                        objProfile.ASF.ToLower().Contains(Me.mstr_QuickSearchText.ToLower()) Or
                        objProfile.ReportName.ToLower().Contains(Me.mstr_QuickSearchText.ToLower()) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Replaces the invoice list for the selected profile within FindInvoicesStartDate to
    ''' FindInvoicesEndDate. Handlers are detached from the old invoices and their line items first,
    ''' and with no profile the old list remains. Each loaded invoice's InvoiceLineItems is replaced
    ''' by the result of the first-line-item query, converted to the list type the invoice holds.
    ''' </summary>
    Public Sub GetInvoicesBySelectedProfile()
        If mobj_InvoicesInSelectedProfileCollection.Count > 0 Then
            For Each objInvoice As WC_Invoice In mobj_InvoicesInSelectedProfileCollection
                For Each objLineItem As TeltaTia.WC_InvoiceLineItem In objInvoice.InvoiceLineItems
                    RemoveHandler objLineItem.PropertyChanged, AddressOf PropertyValueChanged
                Next
                RemoveHandler objInvoice.PropertyChanged, AddressOf PropertyValueChanged
            Next
        End If
        If Not SelectedProfileID = 0 Then
            Dim mgr_Invoice As New WC_InvoiceManager("")
            Dim mgr_lineItems As New WC_InvoiceLineItemManager

            mobj_InvoicesInSelectedProfileCollection.Clear()

            For Each objInvoice As WC_Invoice In mgr_Invoice.GetInvoiceListByProfileID(SelectedProfileID, FindInvoicesStartDate, FindInvoicesEndDate)

                objInvoice.InvoiceLineItems = WC_DataModelBridge.ConvertListTo(Of TeltaTia.WC_InvoiceLineItem)(mgr_lineItems.GetFirstInvoiceLineItemForInvoice(objInvoice.InvoiceNum, Nothing, Nothing))
                mobj_InvoicesInSelectedProfileCollection.Add(objInvoice)
            Next
            mobj_InvoicesInSelectedProfileCollectionViewSource.Source = mobj_InvoicesInSelectedProfileCollection
            ' Sorting is reset on every load so repeated loads do not stack duplicate sort
            ' descriptions; descending InvoiceNum puts the highest invoice number first.
            mobj_InvoicesInSelectedProfileCollectionViewSource.View.SortDescriptions.Clear()
            mobj_InvoicesInSelectedProfileCollectionViewSource.View.SortDescriptions.Add(New SortDescription("InvoiceNum", ComponentModel.ListSortDirection.Descending))

            If mobj_InvoicesInSelectedProfileCollection.Count > 0 Then
                Me.WizardInformationMessage = ""
            Else
                Me.WizardInformationMessage = "No invoices found for the selected profile and specified date range."
            End If
            OnPropertyChanged("WizardInformationMessage")
            OnPropertyChanged("InvoicesInSelectedProfileCollectionView")
        End If

    End Sub
    ''' <summary>
    ''' Reloads the adjustable lines for the selected invoice and profile, for the kind chosen by
    ''' the flags. Old handlers are detached, the source and non-refundable lists are cleared, the
    ''' new lines are added, and only then are handlers attached, so the setup writes do not trigger
    ''' header recalculation. The header is then set to the negated sum of remaining amounts, a full
    ''' write-off: remaining 50 and 30 give a header of -80 and lines of -50 and -30.
    ''' </summary>
    Public Sub GetAdjustmentSourceTransactions()
        If mobj_AdjustmentSourceTransactionsCollection.Count > 0 Then
            For Each objAdjSourceTrans As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                RemoveHandler objAdjSourceTrans.PropertyChanged, AddressOf PropertyValueChanged
            Next
        End If
        If Me.SelectedInvoiceNum <> 0 And SelectedProfileID <> 0 Then
            Dim mgr_TransactionList As New WC_AdjustmentSourceTransactionManager
            Dim enum_TranType As WC_Transaction.TransactionType = WC_Transaction.TransactionType.Undefined
            If Me.mbol_IsInvoiceAdjustment = True Then
                enum_TranType = WC_Transaction.TransactionType.InvoiceLineItem
            ElseIf Me.mbol_IsPaymentAdjustment = True Then
                enum_TranType = WC_Transaction.TransactionType.InvoicePayment
            ElseIf Me.mbol_IsUnappliedPaymentAdjustment = True Then
                enum_TranType = WC_Transaction.TransactionType.UnappliedPayment
            Else
                Throw New Exception("The transaction type is unknown.")
            End If


            mobj_AdjustmentSourceTransactionsCollection.Clear()
            mobj_NonRefundableCreditCardCollection.Clear()
            Dim totalAmount As Double = 0
            For Each objAdjSourceTrans As WC_AdjustmentSourceTransaction In mgr_TransactionList.GetAdjustmentSourceTransactions(SelectedInvoiceNum,
                                                                                                                             SelectedProfileID,
                                                                                                                             enum_TranType,
                                                                                                                             UnappliedPaymentId)
                ' Summed from the values as loaded, before the unapplied-payment override below
                ' changes AdjustedTransactionAmountRemaining.
                totalAmount = totalAmount + objAdjSourceTrans.AdjustedTransactionAmountRemaining

                ' In unapplied-payment mode each line is overwritten to write off the whole
                ' unapplied payment: amount -Amount, remaining and original Amount, and the header
                ' field -Amount. The unapplied payment and its card transaction are fetched again
                ' for every line.
                If UnappliedPaymentId > 0 Then
                    Dim mgr_unappliedpayment As New WC_UnappliedPaymentManager
                    Dim unappliedPaymentIdList As List(Of Integer) = WC_ListHelper.ConvertIntegerToListOfInteger(UnappliedPaymentId)
                    Dim unappliedList As List(Of WC_UnappliedPayment) = mgr_unappliedpayment.GetUnappliedPaymentsList(unappliedPaymentIdList)
                    If unappliedList.Any Then
                        Dim unappliedpayment As WC_UnappliedPayment = unappliedList(0)
                        objAdjSourceTrans.AmountToAdjust = unappliedpayment.Amount * -1
                        objAdjSourceTrans.AdjustedTransactionAmountRemaining = unappliedpayment.Amount
                        objAdjSourceTrans.OriginalTransactionAmount = unappliedpayment.Amount
                        mdbl_TotalAdjustmentAmount = unappliedpayment.Amount * -1
                        Dim foundrefund As New WC_CreditCardTransaction
                        Dim mgr_ccTrans As New WC_CreditCardTransactionManager
                        foundrefund = mgr_ccTrans.GetCC_TransactionFromUnappliedPaymentId(UnappliedPaymentId)

                        If foundrefund IsNot Nothing Then

                            ' The linked card transaction is marked only when its Amount is
                            ' positive and the refund option is on; its Amount and AmountToRefund
                            ' are both set to the unapplied amount, so DoCreditCardRefunds treats
                            ' it as a full refund.
                            If foundrefund.Amount > 0 AndAlso RefundUnappliedPaymentCreditCardTransaction = True AndAlso mobj_CCTransactionsMarkedForRefundCollection IsNot Nothing Then
                                'just in case the collection has already been filled
                                If Not mobj_CCTransactionsMarkedForRefundCollection.Any(Function(x) x.ID = foundrefund.ID) Then
                                    objAdjSourceTrans.CreditCardType = True
                                    objAdjSourceTrans.CreditCardNum = foundrefund.CardNum
                                    foundrefund.Amount = unappliedpayment.Amount
                                    foundrefund.AmountToRefund = unappliedpayment.Amount
                                    Me.AddCCTransactionToBeRefunded(foundrefund)
                                End If
                            End If
                        End If
                    End If


                End If
                mobj_AdjustmentSourceTransactionsCollection.Add(objAdjSourceTrans)
            Next
            For Each objAdjSourceTrans As WC_AdjustmentSourceTransaction In mobj_AdjustmentSourceTransactionsCollection
                AddHandler objAdjSourceTrans.PropertyChanged, AddressOf PropertyValueChanged
            Next
            mobj_AdjustmentSourceTransactionsCollectionViewSource.Source = mobj_AdjustmentSourceTransactionsCollection
            ' Goes through the property so the distribution runs; in unapplied-payment mode with
            ' editing off the setter drops this write and the header keeps -Amount from above.
            Me.TotalAdjustmentAmount = -1 * totalAmount
            OnPropertyChanged("AdjustmentSourceTransactionsCollectionView")

            UpdateValidationProperties()
        End If

        ' The message depends only on the current collection, so on the save page it also reflects
        ' an earlier load when this call skipped loading.
        If WizardCurrentPageIndex = EnumWizardPageName.SaveAdjustment Then
            If mobj_AdjustmentSourceTransactionsCollection.Count < 1 Then
                WizardInformationMessage = "There are no " & Me.TransactionTypeToAdjustText & " transactions available for adjustment on the current invoice."
            Else
                WizardInformationMessage = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs two preview queries for the selected invoice and profile, first for line items and then
    ''' for payments, and sets the two flags from whether each returned anything. Unapplied payments
    ''' are not checked.
    ''' </summary>
    Public Sub GetHasRemainingTransactions()
        Dim mgr_Transactions As New WC_AdjustmentSourceTransactionManager
        Dim enum_TranType As WC_Transaction.TransactionType = WC_Transaction.TransactionType.Undefined
        Dim lst_Transactions As New List(Of WC_AdjustmentSourceTransaction)
        enum_TranType = WC_Transaction.TransactionType.InvoiceLineItem
        lst_Transactions = mgr_Transactions.PreviewGetAdjustmentSourceTransactions(SelectedInvoiceNum, SelectedProfileID, enum_TranType)

        If lst_Transactions.Count > 0 Then
            HasLineItemsRemaining = True
        Else
            HasLineItemsRemaining = False
        End If
        lst_Transactions.Clear()
        enum_TranType = WC_Transaction.TransactionType.InvoicePayment
        lst_Transactions = mgr_Transactions.PreviewGetAdjustmentSourceTransactions(SelectedInvoiceNum, SelectedProfileID, enum_TranType)

        If lst_Transactions.Count > 0 Then
            HasPaymentsRemaining = True
        Else
            HasPaymentsRemaining = False
        End If
    End Sub

#End Region 'Data Access Methods

#Region "Method Support"

    ''' <summary>
    ''' Invoice-related derived properties all depend on the selected invoice fields, so every
    ''' change of invoice or profile re-raises them together.
    ''' </summary>
    Private Sub UpdateInvoiceProperties()
        OnPropertyChanged("SelectedInvoiceNum")
        OnPropertyChanged("SelectedInvoice")
        OnPropertyChanged("HasSelectedInvoiceNum")
        OnPropertyChanged("SelectedInvoiceDateDue")
        OnPropertyChanged("SelectedInvoiceDate")
        OnPropertyChanged("SelectedInvoiceTotalCost")
        OnPropertyChanged("SelectedInvoiceAmountPaid")
    End Sub
    Private Sub UpdateProfileProperties()
        OnPropertyChanged("SelectedProfile")
        OnPropertyChanged("SelectedProfileID")
        OnPropertyChanged("SelectedProfileName")
    End Sub
    ''' <summary>
    ''' Makes bindings re-read CanNext, CanBack and CanFinish, and reading CanNext or CanFinish on
    ''' the save page may in turn rewrite WizardInformationMessage.
    ''' </summary>
    Private Sub UpdateValidationProperties()
        OnPropertyChanged("CanNext")
        OnPropertyChanged("CanBack")
        OnPropertyChanged("CanFinish")
        OnPropertyChanged("SummaryCanFinish")
    End Sub

    ''' <summary>
    ''' Also re-raises FindByInvoiceNumber and FindByProfileID, so setting either search mode
    ''' refreshes its counterpart's binding.
    ''' </summary>
    Private Sub UpdateSearchProperties()
        OnPropertyChanged("FindByInvoiceNumber")
        OnPropertyChanged("FindByProfileID")
        OnPropertyChanged("ProfileSearchResultsCollection")
        OnPropertyChanged("ProfileSearchHasResults")
        OnPropertyChanged("ProfileSearchResultsCollectionView")
        OnPropertyChanged("ShowProfileSearchResults")
        OnPropertyChanged("ShowInvoiceSummary")
        OnPropertyChanged("FilterProfileSearchResults")
    End Sub

    ''' <summary>
    ''' Re-raises all three kind flags because the invoice and payment setters change the other
    ''' flags' fields directly, without notification.
    ''' </summary>
    Private Sub UpdateAdjustmentTypeProperties()
        OnPropertyChanged("IsInvoiceAdjustment")
        OnPropertyChanged("IsPaymentAdjustment")
        OnPropertyChanged("IsUnappliedPaymentAdjustment")
        OnPropertyChanged("TransactionTypeToAdjust")
        OnPropertyChanged("HeaderTextByTransactionType")
        OnPropertyChanged("TransactionTypeToAdjustText")
        OnPropertyChanged("TransactionTypeToAdjustTextReverse")
    End Sub
    ''' <summary>
    ''' Needed for the same reason in the last-action group: each setter writes the other four
    ''' fields directly.
    ''' </summary>
    Private Sub UpdateLastActionProperties()
        OnPropertyChanged("LastActionOpenInvoice")
        OnPropertyChanged("LastActionCloseWizard")
        OnPropertyChanged("LastActionViewTransactions")
        OnPropertyChanged("LastActionMakeNewAdjustment")
        OnPropertyChanged("LastActionOppositeAdjustment")
    End Sub

#End Region 'Method Support

#Region "Event Handlers"

    ''' <summary>
    ''' Handles changes on attached source transactions. Every change marks the sender Modified; an
    ''' AmountToAdjust change made outside the header setter rebuilds the header from the lines, so
    ''' editing one line from -50 to -40 beside another at -30 makes the header -70. Validation is
    ''' re-raised for any AmountToAdjust change.
    ''' </summary>
    Private Sub PropertyValueChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)

        CType(sender, WC_AdjustmentSourceTransaction).ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
        If TypeOf sender Is WC_AdjustmentSourceTransaction AndAlso e.PropertyName = "AmountToAdjust" Then
            If mbol_IsUpdatingLineItemAmountsFromHeader = False Then
                Me.CalculateNewTotalAdjustmentAmount()


            End If
            UpdateValidationProperties()
        End If

    End Sub


#End Region 'Event Handlers


End Class
