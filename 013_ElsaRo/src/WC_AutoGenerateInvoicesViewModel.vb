' Previews, validates and packages recurring billing records into an invoice batch. Initialization
' fills the month and revenue-item pick lists and fetches a batch number and a notification
' address. GetInvoicesPreview then loads the recurring billings for the chosen month, year and
' item into the generate queue and validates them. Validation attaches warning notes for expired,
' manually billed or already-run records. Validation, RemoveRecords and AddRecords all finish with
' UpdateDataProperties, so the error count and header texts refresh. GenerateInvoicesCommand turns
' the queue, grouped by profile ASF, into a typed DataSet and marks the batch generated;
' previewing again after that takes a fresh batch number.
Imports WelviNo
Imports System.ComponentModel
Imports BelreNo
Imports System.Globalization
Imports System.Windows.Data
Public Class WC_AutoGenerateInvoicesViewModel
    Inherits WC_ViewModelBase
#Region "Class Level Variables"
    ''' <summary>
    ''' Captured once when the view model is built; InvoiceDate starts equal to it, and
    ''' IsUsingDefaultDate compares against it, so the default is only recognized while the exact
    ''' same instant is kept.
    ''' </summary>
    Dim mdte_DefaultDate As DateTime = DateTime.Now
    Dim mdte_InvoiceDate As DateTime = mdte_DefaultDate
    Dim mint_ApplyYear As Integer = DateTime.Now.Year
    Dim mstr_NotificationEmailAddress As String = String.Empty
    Dim mstr_CreationBatchNumber As String = String.Empty
    Dim mstr_Memo As String = String.Empty
    ''' <summary>
    ''' Passed to both the conflicting-invoice lookup and the already-run check, so turning it off
    ''' changes which existing invoices count as duplicates.
    ''' </summary>
    Dim mbol_IncludeManualInvoicesInDuplicateCheck As Boolean = True
    Dim mbol_ViewXML As Boolean = False
    Dim mbol_IsGenerated As Boolean = False
    Dim mbol_IsErrorReview As Boolean = False

    Dim mobj_SelectedRevenueItem As New WC_RevenueItem
    Dim mobj_SelectedRunMonth As New MonthListObject
    ''' <summary>
    ''' Replaced wholesale by GenerateInvoicesCommand; until then it is an empty DataSet.
    ''' </summary>
    Dim mds_SelectedInvoicesDataSet As New DataSet

    Dim mcol_RunMonths As New WC_ObservableCollection(Of MonthListObject)
    Dim mcol_RevenueItems As New WC_ObservableCollection(Of WC_RevenueItem)
    ''' <summary>
    ''' The working queue of billings; preview fills it, validation clears and refills it, and the
    ''' error count, headers and generated DataSet are all read from it.
    ''' </summary>
    Dim mcol_GenerateQueue As New WC_ObservableCollection(Of WC_BillingAutoGenViewModel)
    Dim mcvs_RevenueItemsViewSource As New CollectionViewSource
    Dim mcvs_GenerateQueue As New CollectionViewSource

    ''' <summary>
    ''' Message texts stored on the warning notes that validation attaches to each billing.
    ''' </summary>
    Const m_Err_RecordExpired = "Billing record expired"
    Const m_Err_InvoiceBillManually = "Invoice marked for manual billing"
    Const m_Err_ProfileBillManually = "Profile marked for manual billing"
    Const m_Err_AlreadyRun = "Billing item already run for the given period"
    Const m_Err_DuplicateBilling = "Duplicate billing record"

    ''' <summary>
    ''' Texts for the error-review toggle and grid header; the preview variants are prefixed with
    ''' the current error count.
    ''' </summary>
    Const mstr_PreviewButtonText As String = "Invoices will not be created - click here to view these items"
    Const mstr_ErrorButtonText As String = "Return to Invoices Preview to Generate Invoices"
    Const mstr_ErrorHeaderText As String = "Invoices will not be created"
    Const mstr_HeaderText As String = "Invoices to be generated in batch"
#End Region
#Region "Properties"
    ''' <summary>
    ''' Groups items by lower-cased ProfileASF in ascending order while keeping each group's
    ''' original order; e.g. ASFs "b","A","b" give keys a,b and output A, b, b. Each item lands
    ''' exactly once because the key list holds no duplicates, and it rescans the whole source for
    ''' every key.
    ''' </summary>
    Private Function SortGenerateObservableCollection(ByVal sourceCollection As WC_ObservableCollection(Of WC_BillingAutoGenViewModel)) As WC_ObservableCollection(Of WC_BillingAutoGenViewModel)
        Dim returnList As New WC_ObservableCollection(Of WC_BillingAutoGenViewModel)
        Dim unSortedList As New List(Of String)
        Dim profile As WC_BillingAutoGenViewModel
        For Each profile In sourceCollection
            If Not unSortedList.Contains(profile.Billing.ProfileASF.ToLower) Then
                unSortedList.Add(profile.Billing.ProfileASF.ToLower)
            End If
        Next
        unSortedList.Sort()
        For Each letter As String In unSortedList
            For Each item As WC_BillingAutoGenViewModel In sourceCollection
                If item.Billing.ProfileASF.ToLower = letter Then
                    returnList.Add(item)
                End If
            Next
        Next
        Return returnList
    End Function
    Public ReadOnly Property SelectedInvoicesDataSet As DataSet
        Get
            Return mds_SelectedInvoicesDataSet
        End Get
    End Property
    Public ReadOnly Property HasErrors As Boolean
        Get
            ' True as soon as any queued billing carries at least one warning note.
            Return Me.ErrorCount > 0
        End Get
    End Property
    Public ReadOnly Property ErrorCount As Integer
        Get
            ' Counts billings, not notes: a billing with three warnings adds one.
            Return (From objBilling In mcol_GenerateQueue Where objBilling.AutoGenerateNotes.Count > 0 Select objBilling).Count
        End Get
    End Property
    Public ReadOnly Property IsUsingDefaultDate As Boolean
        Get
            If mdte_InvoiceDate = mdte_DefaultDate Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' The setter also raises IsNotGenerated and IsGenerateEnabled because both are computed from
    ''' this flag and bound controls would otherwise go stale.
    ''' </summary>
    Public Property IsGenerated As Boolean
        Get
            Return mbol_IsGenerated
        End Get
        Set(ByVal value As Boolean)
            mbol_IsGenerated = value
            OnPropertyChanged("IsGenerated")
            OnPropertyChanged("IsNotGenerated")
            OnPropertyChanged("IsGenerateEnabled")
        End Set
    End Property
    Public ReadOnly Property IsNotGenerated As Boolean
        Get
            Return Not mbol_IsGenerated
        End Get
    End Property
    Public ReadOnly Property IsGenerateEnabled As Boolean
        Get
            ' Generation is allowed only while no batch has been generated and the screen is not
            ' showing the error review.
            If Me.IsNotGenerated And Not Me.IsErrorReview Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public Property IsErrorReview As Boolean
        Get
            Return mbol_IsErrorReview
        End Get
        Set(ByVal value As Boolean)
            ' Raising the dependent notifications here keeps the header, toggle text and generate
            ' button in step with the mode change.
            mbol_IsErrorReview = value
            Me.UpdateErrorReviewProperties()
        End Set
    End Property
    Public ReadOnly Property GridHeaderContent As String
        Get
            If Not Me.IsErrorReview Then
                ' Preview mode shows the batch number; error-review mode instead shows how many
                ' billings will be skipped.
                Return mstr_HeaderText & " " & mstr_CreationBatchNumber
            Else
                Return ErrorCount().ToString & " " & mstr_ErrorHeaderText
            End If
        End Get
    End Property
    Public ReadOnly Property ErrorToggleContent As String
        Get
            If IsErrorReview Then
                Return mstr_ErrorButtonText
            Else
                Return ErrorCount().ToString & " " & mstr_PreviewButtonText
            End If
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Initialize the view model
    ''' </summary>
    Public Sub InitializeViewModel()
        ' Order matters: pick lists and batch data are loaded first, setting IsErrorReview raises
        ' the mode-dependent notifications, and the queue view source is attached last.
        GetInvoiceRunMonths()
        ' Items are appended to the existing list, not replaced, so this is meant to run once per
        ' view model.
        GetRevenueItems()
        Me.GetCreationBatchNumber()
        Me.GetNotificationEmailAddress()
        IsErrorReview = False
        UpdateIntitialProperties()
        mcvs_GenerateQueue.Source = mcol_GenerateQueue
    End Sub
    Private Sub GetNotificationEmailAddress()
        mstr_NotificationEmailAddress = WC_ApplicationManager.ApplicationInstance.WC_Email
    End Sub
    Private Sub GetRevenueItems()
        Dim objItemManager As New WC_RevenueItemManager
        For Each item As WC_RevenueItem In objItemManager.GetActiveRevenueItems(False)
            mcol_RevenueItems.Add(item)
        Next
        ' Adds a pseudo entry with ItemNum 0 that is passed to the recurring-invoice lookup like
        ' any other item; it is added last, but the sorted view decides where it appears.
        Dim addItem As New WC_RevenueItem
        addItem.ItemNum = 0
        addItem.ItemName = "- All -"
        mcol_RevenueItems.Add(addItem)

        mcvs_RevenueItemsViewSource.Source = mcol_RevenueItems
        ' Sorting is applied on the view rather than the collection, so the underlying list keeps
        ' insertion order.
        mcvs_RevenueItemsViewSource.View.SortDescriptions.Clear()
        mcvs_RevenueItemsViewSource.View.SortDescriptions.Add(New SortDescription("ItemName", ListSortDirection.Ascending))
    End Sub
    Private Sub GetInvoiceRunMonths()
        ' Only the month part of this fixed January base date matters; stepping it 0 to 11 months
        ' yields month numbers 1 to 12 with their current-culture names.
        Dim intial_date As DateTime = Convert.ToDateTime("1/1/2000")
        Dim monthList As List(Of MonthListObject)
        monthList = New List(Of MonthListObject)
        For ncnt As Integer = 0 To 11
            Dim sourceDate As DateTime = intial_date.AddMonths(ncnt)
            Dim monthObject As New MonthListObject
            monthObject.MonthNumber = sourceDate.Month
            ' Months 1 to 9 get an extra space so their single-digit labels line up with 10 to 12,
            ' e.g. "3  - March" against "11 - November".
            If ncnt > 8 Then
                monthObject.MonthText = sourceDate.Month.ToString & " - " & sourceDate.ToString("MMMM")
            Else
                monthObject.MonthText = sourceDate.Month.ToString & "  - " & sourceDate.ToString("MMMM")
            End If
            mcol_RunMonths.Add(monthObject)
        Next


    End Sub
    Private Sub GetCreationBatchNumber()
        mstr_CreationBatchNumber = WC_BatchManager.GetBatchNumber
    End Sub
    ''' <summary>
    ''' Return a list of integers represent any outstanding invoices matching the current date range/criteria
    ''' </summary>
    ''' <returns>List of Invoice ID's</returns>
    Public Function GetConflictingInvoiceNumbers(ByRef objBilling As WC_BillingAutoGenViewModel) As List(Of Integer)
        ' The date string is month/day/year, so parsing relies on a month-first current culture;
        ' e.g. run month 4, anchor day 10 gives the 10th of April in ApplyYear.
        Dim workDate As Date = Convert.ToDateTime(Me.SelectedRunMonth.MonthNumber.ToString & "/" & objBilling.Billing.AnchorDay.ToString() & "/" & ApplyYear.ToString())
        Dim endDate As Date
        ' End date is one day short of a full cycle: anchor the 10th of April, "Every 12 Months"
        ' gives the 9th of April the next year; unknown cycles fall back to one month.
        Select Case objBilling.Billing.BillingCycle
            Case Is = "Every 12 Months"
                endDate = DateAdd(DateInterval.Month, 12, workDate.AddDays(-1))
            Case Is = "Every 6 Months"
                endDate = DateAdd(DateInterval.Month, 6, workDate.AddDays(-1))
            Case Is = "Every 3 Months"
                endDate = DateAdd(DateInterval.Month, 3, workDate.AddDays(-1))
            Case Is = "Every Month"
                endDate = DateAdd(DateInterval.Month, 1, workDate.AddDays(-1))
            Case Else
                endDate = workDate.AddMonths(1).AddDays(-1)
        End Select
        Return WC_InvoiceManager.GetBatchedInvoiceNumbersByBilling(objBilling.Billing, Me.IncludeManualInvoicesInDuplicateCheck, workDate, endDate, Nothing, Nothing)
    End Function
#Region "Auto Bill Generation"
#Region "Invoice Generation Commands"
    ''' <summary>
    ''' Create the invoice batch data set from the generate queue
    ''' </summary>
    Public Sub GenerateInvoicesCommand()
        ' The DataSet is built before IsGenerated flips, so bindings notified by the flag already
        ' see consistent state once SelectedInvoicesDataSet is raised.
        mds_SelectedInvoicesDataSet = Me.GetDataSet()
        IsGenerated = True
        OnPropertyChanged("SelectedInvoicesDataSet")
    End Sub
    Private Function GetDataSet() As DataSet
        Dim dsInvoices As New dsBillingsAndProfiles
        dsInvoices.DataSetName = "dsBillingsAndProfiles"
        ' A fixed en-US locale keeps number and date formatting of the DataSet independent of the
        ' user's machine settings, and IncludeSchema makes its serialized form carry the table
        ' schema.
        dsInvoices.Locale = New CultureInfo("en-US")
        dsInvoices.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
        ' Rows follow the ASF grouping from SortGenerateObservableCollection, not the queue's
        ' current view order.
        Dim collectionView As CollectionView = SortGenerateObservableCollection(mcvs_GenerateQueue.Source).CollectionView
        Dim dt As New DataTable
        ' Rows are written into the typed DataSet's Billing table; each column name must exist in
        ' that schema or the indexer throws.
        dt = dsInvoices.Tables("Billing")
        For Each _billing As WC_BillingAutoGenViewModel In collectionView
            Dim objBill As WC_Billing = _billing.Billing
            Dim dr As DataRow = dt.NewRow
            ' ItemName and RevenueItem are both filled from the billing's RevenueItem value.
            dr("ItemName") = objBill.RevenueItem
            dr("ASF") = objBill.ProfileASF
            dr("BillingID") = objBill.BillingID
            dr("ProfileID") = objBill.ProfileID
            dr("AnchorDay") = objBill.AnchorDay
            dr("AnchorMonth") = objBill.AnchorMonth
            dr("StartingYear") = objBill.StartingYear
            dr("RevenueItem") = objBill.RevenueItem
            dr("ItemNum") = objBill.ItemNum
            dr("Quantity") = objBill.Quantity
            dr("UnitPrice") = objBill.UnitPrice
            dr("BasePrice") = objBill.BasePrice
            dr("FlatFee") = objBill.FlatFee
            dr("BillingCycle") = objBill.BillingCycle
            dr("AmountPerCycle") = objBill.AmountPerCycle
            dr("YearlyAmount") = objBill.YearlyAmount
            dr("Notes") = objBill.Notes
            dr("DateChanged") = objBill.DateChanged
            dr("DateCreated") = objBill.DateCreated
            dr("ChangedBy") = objBill.ChangedBy
            dr("SoldBy") = objBill.SoldBy
            dr("Taxable") = objBill.Taxable
            dr("Descr") = objBill.Descr
            dr("Options") = objBill.Options
            dr("Attention") = objBill.Attention
            dr("InvoiceSeparately") = objBill.InvoiceSeparately
            dr("BillManually") = objBill.BillManually
            dr("ServicePeriod_EndPeriodDay") = objBill.ServicePeriod_EndPeriodDay
            dr("ServicePeriod_StartPeriodDay") = objBill.ServicePeriod_StartPeriodDay
            dr("ApplyDateDay") = objBill.ApplyDateDay
            dr("Inactive") = objBill.Inactive
            dr("DateInactive") = objBill.DateInactive
            dr("BillingExpires") = objBill.BillingExpires
            dr("BillingExpireDate") = objBill.BillingExpireDate
            dr("Contract") = objBill.Contract
            dr("FairShare") = objBill.FairShare
            dr("PledgeID") = objBill.PledgeID
            dr("BTName") = objBill.BTName
            dr("BTAddress1") = objBill.BTAddress1
            dr("BTAddress2") = objBill.BTAddress2
            dr("BTCity") = objBill.BTCity
            dr("BTState") = objBill.BTState
            dr("BTZip") = objBill.BTZip
            dr("BTZipExt") = objBill.BTZipExt
            dr("STName") = objBill.STName
            dr("STAddress1") = objBill.STAddress1
            dr("STAddress2") = objBill.STAddress2
            dr("STCity") = objBill.STCity
            dr("STState") = objBill.STState
            dr("STZip") = objBill.STZip
            dr("STZipExt") = objBill.STZipExt
            dt.Rows.Add(dr)
        Next
        Return dsInvoices
    End Function
    Public Sub GetInvoicesPreview()
        'need to generate the current invoices to be generated.
        'this code will be used for error checking and for when the user wants to re-generate the statements, 
        'depending on the date selected.
        'If the user has selected to generate the invoices AND they come back to re-generate the invoices grid from the UI, 
        'then we set the batch number to a new value.
        If mbol_IsGenerated Then
            Me.GetCreationBatchNumber()
            Me.IsGenerated = False
        End If
        mcol_GenerateQueue.Clear()

        Dim objBilling As New WC_BillingManager
        ' Loads the recurring billings for the selected month, year and revenue item; these three
        ' selections must be set first.
        For Each objBill As WC_Billing In objBilling.GetRecurringInvoices(Me.SelectedRunMonth.MonthNumber, Me.ApplyYear, Me.SelectedRevenueItem.ItemNum)
            Dim i As WC_BillingAutoGenViewModel = New WC_BillingAutoGenViewModel(objBill)
            mcol_GenerateQueue.Add(i)
        Next
        Me.UpdateCollectionViewSources()
        ' Validation rebuilds the queue and attaches warning notes, so the queue only shows up to
        ' date warnings once this has run.
        ValidateInvoiceBatch()
    End Sub
    Private Sub GenerateInvoices()

    End Sub
    Private Sub UpdateCollectionViewSources()
        mcvs_GenerateQueue.Source = mcol_GenerateQueue
    End Sub
    ''' <summary>
    ''' Update the selected invoices with creation date data fields
    ''' </summary>
    ''' <param name="invoiceBatch"></param>
    Public Function UpdateSelectedInvoices(ByVal invoiceBatch As WC_ObservableCollection(Of WC_BillingAutoGenViewModel)) As WC_ObservableCollection(Of WC_BillingAutoGenViewModel)
        Dim reformatedInvoiceBatch As New WC_ObservableCollection(Of WC_BillingAutoGenViewModel)
        ' An empty batch returns an empty collection without querying the manager.
        If invoiceBatch.Count > 0 Then
            Dim objBilling As New WC_BillingManager()
            Dim oldInvoiceBatch As New List(Of WC_BillingAutoGenViewModel)
            Dim billingIDs As New List(Of Integer)

            For Each objBill As WC_BillingAutoGenViewModel In invoiceBatch
                billingIDs.Add(objBill.Billing.BillingID)
            Next
            ' Billings are re-read by ID, so the result holds new view model objects with current
            ' data, not the objects passed in.
            For Each updatedBilling As WC_Billing In objBilling.GetBillingListExtended(billingIDs)
                Dim _billing As New WC_BillingAutoGenViewModel(updatedBilling)
                If reformatedInvoiceBatch.IndexOf(_billing) < 0 Then
                    reformatedInvoiceBatch.Add(_billing)
                Else
                    ' If an equal view model has already been added, the method throws instead of
                    ' silently merging it.
                    Throw New IndexOutOfRangeException
                End If
            Next
        End If
        Return reformatedInvoiceBatch
    End Function
#End Region
#Region "Invoice Nulling"
    Public Function GetBillManuallyProfiles() As List(Of Integer)
        Dim objProfile As New WC_ProfileManager
        ' Reads the queue through its view, so it must run before the queue is cleared; an empty
        ' queue skips the lookup and returns an empty list.
        Dim validProfileIDs As IEnumerable(Of Integer) = (From billing As WC_BillingAutoGenViewModel In GenerateQueue Select billing.Billing.ProfileID).Distinct
        If validProfileIDs.Count > 0 Then
            Return objProfile.GetBillManuallyProfileList(validProfileIDs.ToList)
        Else
            Return New List(Of Integer)
        End If
    End Function
    Public Sub RemoveAllManualBilling()
        Dim valueList As New List(Of Integer)
        valueList = GetBillManuallyProfiles()

        Dim removeList As New List(Of WC_BillingAutoGenViewModel)
        For Each _billing As WC_BillingAutoGenViewModel In mcol_GenerateQueue
            ' A billing is removed if its profile is marked for manual billing or the billing
            ' itself is.
            If valueList.IndexOf(_billing.Billing.ProfileID) >= 0 Or _billing.Billing.BillManually Then
                removeList.Add(_billing)
            End If
        Next
        Me.RemoveRecords(removeList)
        removeList = Nothing
        valueList = Nothing
    End Sub
#End Region
#Region "Invoice Validation"
    Public Sub ValidateInvoiceBatch(Optional ByRef refreshData As Boolean = False)
        Dim updatedBilling As New WC_ObservableCollection(Of WC_BillingAutoGenViewModel)
        'Compile the list of billing objects to be validated and verify they have the rest of teir values.
        For Each _billing As WC_BillingAutoGenViewModel In Me.mcol_GenerateQueue
            If updatedBilling.IndexOf(_billing) < 0 Then
                updatedBilling.Add(_billing)
            End If
        Next
        'Refresh billing/invoice information.
        If refreshData Then
            ' With refreshData set, validation runs against freshly loaded billing records instead
            ' of the cached ones.
            updatedBilling = Me.UpdateSelectedInvoices(updatedBilling)
        End If
        Me.ValidateBatch(updatedBilling)
    End Sub
    Private Sub ValidateBatch(ByRef invoiceBatch As WC_ObservableCollection(Of WC_BillingAutoGenViewModel))
        Dim objProfile As New WC_Profile
        Dim objBillingManager As New WC_BillingManager
        ' The connection is created unopened and handed to the already-run lookup for every
        ' billing; it is closed after the loop only if that lookup left it open.
        Dim objSqlConnection As New SqlClient.SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
        Dim dteWorkDate As Date
        Dim valueList As New List(Of Integer)
        ' Fetched before the queue is cleared below, since GetBillManuallyProfiles reads the
        ' queue.
        valueList = Me.GetBillManuallyProfiles()
        mcol_GenerateQueue.Clear()
        ' DaysInMonth throws for a month outside 1 to 12, so a real run month must be selected
        ' before validation.
        Dim maxMonthDays As Int32 = DateTime.DaysInMonth(Me.mint_ApplyYear, Me.SelectedRunMonth.MonthNumber)
        For Each objBilling As WC_BillingAutoGenViewModel In invoiceBatch
            Dim anchorDay As Integer = objBilling.Billing.AnchorDay
            ' Clamps the anchor to the month length; e.g. anchor 31 in a 28-day February becomes
            ' 28, so the work date always exists.
            Do Until anchorDay <= maxMonthDays
                anchorDay = anchorDay - 1
            Loop
            ' The string is converted implicitly with the current culture, which must read month
            ' first.
            dteWorkDate = Me.SelectedRunMonth.MonthNumber.ToString() & "/" & anchorDay.ToString() & "/" & Me.mint_ApplyYear.ToString()
            ' Notes are rebuilt from scratch on every validation, so warnings do not pile up
            ' across repeated previews.
            objBilling.AutoGenerateNotes.Clear()
            Dim currentService As New ServicePeriod
            currentService = CalculateServicePeriod(objBilling, dteWorkDate)
            ' Expired means the computed service period starts on or after the expiry date,
            ' checked only when the billing is flagged to expire.
            If objBilling.Billing.BillingExpires And currentService.StartDate >= objBilling.Billing.BillingExpireDate Then
                Dim warningItem As New WC_AutoGenerateInfo
                warningItem.MessageText = m_Err_RecordExpired
                warningItem.ProfileID = objBilling.Billing.ProfileID
                warningItem.WarningReason = WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingExpired
                objBilling.AutoGenerateNotes.Add(warningItem)
            End If
            If objBilling.Billing.BillManually Then
                Dim warningItem As New WC_AutoGenerateInfo
                warningItem.MessageText = m_Err_InvoiceBillManually
                warningItem.ProfileID = objBilling.Billing.ProfileID
                warningItem.WarningReason = WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingBillManually
                objBilling.AutoGenerateNotes.Add(warningItem)
            End If
            If valueList.IndexOf(objBilling.Billing.ProfileID) > -1 Then
                Dim warningItem As New WC_AutoGenerateInfo
                warningItem.MessageText = m_Err_ProfileBillManually
                warningItem.ProfileID = objBilling.Billing.ProfileID
                warningItem.WarningReason = WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.ProfileBillManually
                objBilling.AutoGenerateNotes.Add(warningItem)
            End If
            ' The already-run check runs only for billings with neither a start nor an end
            ' service-period day set.
            If objBilling.Billing.ServicePeriod_StartPeriodDay <= 0 And objBilling.Billing.ServicePeriod_EndPeriodDay <= 0 Then
                Dim invoiceNumbers As New List(Of Integer)
                Dim billingIDs As New List(Of Integer)
                ' The manager fills invoiceNumbers through its argument and returns billing IDs;
                ' either one being non-empty flags the billing as already run.
                billingIDs = objBillingManager.GetAlreadyRunBillingAndInvoices(objBilling.Billing, dteWorkDate, currentService.EndDate, Me.mbol_IncludeManualInvoicesInDuplicateCheck, invoiceNumbers, objSqlConnection, Nothing)
                If billingIDs.Count > 0 Or invoiceNumbers.Count > 0 Then
                    Dim warningItem As New WC_AutoGenerateInfo
                    warningItem.MessageText = m_Err_AlreadyRun
                    warningItem.ProfileID = objBilling.Billing.ProfileID
                    warningItem.InvoiceNums = invoiceNumbers
                    warningItem.BillingIDs = billingIDs
                    warningItem.WarningReason = WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingAlreadyRun
                    objBilling.AutoGenerateNotes.Add(warningItem)
                    ' Raised by hand because the lists were assigned after the note was built, and
                    ' bound views of the note need to refresh.
                    warningItem.RaisePropertyChangedEvent("HasInvoiceNums")
                    warningItem.RaisePropertyChangedEvent("InvoiceNums")
                    warningItem.RaisePropertyChangedEvent("BillingIDs")
                End If
            End If
            objBilling.RaisePropertyChangedEvents()
            ' Every validated billing goes back into the queue, warnings or not; errors are
            ' reported through notes, not by removal.
            If mcol_GenerateQueue.IndexOf(objBilling) < 0 Then mcol_GenerateQueue.Add(objBilling)
        Next
        If objSqlConnection.State = ConnectionState.Open Then
            objSqlConnection.Close()
        End If
        Me.UpdateDataProperties()
    End Sub
    ''' <summary>
    ''' With a start day set, both dates are offsets from the apply date, e.g. start 5 and end 35
    ''' from the 1st give the 6th and 36 days later. Without one, the period starts on the apply
    ''' date and ends a day short of a full billing cycle, and unknown cycles end on the start date.
    ''' </summary>
    Private Function CalculateServicePeriod(ByRef objBilling As WC_BillingAutoGenViewModel, ByRef applyDate As Date) As ServicePeriod
        Dim objServicePeriod As New ServicePeriod
        If objBilling.Billing.ServicePeriod_StartPeriodDay > 0 Then
            'it has a service period value, so calculate start/end dates
            objServicePeriod.StartDate = applyDate.AddDays(objBilling.Billing.ServicePeriod_StartPeriodDay)
            objServicePeriod.EndDate = applyDate.AddDays(objBilling.Billing.ServicePeriod_EndPeriodDay)
        Else
            'if the service period values are not set at all, then use the applydate value for the start date
            objServicePeriod.StartDate = applyDate
            'if the service period values are not set at all, then use the billing cycle for the end date
            Select Case objBilling.Billing.BillingCycle
                Case Is = "Every 12 Months"
                    ' E.g. start the 15th of March, "Every 3 Months": the 14th of March plus three
                    ' months gives the 14th of June.
                    objServicePeriod.EndDate = DateAdd(DateInterval.Month, 12, objServicePeriod.StartDate.AddDays(-1))
                Case Is = "Every 6 Months"
                    objServicePeriod.EndDate = DateAdd(DateInterval.Month, 6, objServicePeriod.StartDate.AddDays(-1))
                Case Is = "Every 3 Months"
                    objServicePeriod.EndDate = DateAdd(DateInterval.Month, 3, objServicePeriod.StartDate.AddDays(-1))
                Case Is = "Every Month"
                    objServicePeriod.EndDate = DateAdd(DateInterval.Month, 1, objServicePeriod.StartDate.AddDays(-1))
                Case Else
                    objServicePeriod.EndDate = objServicePeriod.StartDate
            End Select
        End If
        Return objServicePeriod
    End Function
#End Region
#End Region
    ''' <summary>
    ''' Enum representing the list of generate warning reasons
    ''' </summary>
    Public Enum AutoGenerateWarningReason
        ProfileBillManually
        BillingBillManually
        BillingExpired
        BillingAlreadyRun
        DuplicateBillingItem
    End Enum
    ''' <summary>
    ''' Skips records not in the queue, then raises the data notifications once for the whole list.
    ''' </summary>
    Public Sub RemoveRecords(ByRef records As List(Of WC_BillingAutoGenViewModel))
        For Each objBilling As WC_BillingAutoGenViewModel In records
            If mcol_GenerateQueue.IndexOf(objBilling) >= 0 Then
                mcol_GenerateQueue.Remove(objBilling)
            End If
        Next
        Me.UpdateDataProperties()
    End Sub
    ''' <summary>
    ''' Single-record form wraps the record in a list so the removal and notification logic lives in
    ''' one place.
    ''' </summary>
    Public Sub RemoveRecords(ByRef record As WC_BillingAutoGenViewModel)
        Dim records = New Generic.List(Of WC_BillingAutoGenViewModel)
        records.Add(record)
        Me.RemoveRecords(records)
    End Sub
    ''' <summary>
    ''' Records already in the queue are not added twice.
    ''' </summary>
    Public Sub AddRecords(ByRef records As List(Of WC_BillingAutoGenViewModel))
        For Each objBilling As WC_BillingAutoGenViewModel In records
            If mcol_GenerateQueue.IndexOf(objBilling) < 0 Then
                mcol_GenerateQueue.Add(objBilling)
            End If
        Next
        Me.UpdateDataProperties()
    End Sub
    Public Sub AddRecords(ByRef record As WC_BillingAutoGenViewModel)
        Dim records = New Generic.List(Of WC_BillingAutoGenViewModel)
        records.Add(record)
        Me.AddRecords(records)
    End Sub


    Public ReadOnly Property GenerateQueue As CollectionView
        Get
            ' The view over the queue, as used by bindings and by GetBillManuallyProfiles.
            Return mcvs_GenerateQueue.View
        End Get
    End Property
    Public ReadOnly Property RunMonths As CollectionView
        Get
            Return mcol_RunMonths.CollectionView
        End Get
    End Property
    Public ReadOnly Property RevenueItems As CollectionView
        Get
            Return mcvs_RevenueItemsViewSource.View
        End Get
    End Property

    ''' <summary>
    ''' Notify UI that properties should be updated
    ''' </summary>
    Public Sub UpdateIntitialProperties()
        OnPropertyChanged("RunMonths")
        OnPropertyChanged("RevenueItems")
        OnPropertyChanged("CreationBatchNumber")
        OnPropertyChanged("NotificationEmailAddress")
    End Sub
    Public Sub UpdateDataProperties()
        ' Raised after any queue change, since the count, error flag and both header texts are
        ' computed from the queue.
        OnPropertyChanged("GenerateQueue")
        OnPropertyChanged("ErrorCount")
        OnPropertyChanged("HasErrors")
        OnPropertyChanged("ErrorToggleContent")
        OnPropertyChanged("GridHeaderContent")
    End Sub
    Public Sub UpdateErrorReviewProperties()
        ' Repeats notifications for every property whose value depends on IsErrorReview.
        OnPropertyChanged("IsErrorReview")
        OnPropertyChanged("GridHeaderContent")
        OnPropertyChanged("ErrorToggleContent")
        OnPropertyChanged("IsGenerateEnabled")
        OnPropertyChanged("ErrorToggleContent")
    End Sub
    ''' <summary>
    ''' Property to get or set selected run month
    ''' </summary>
    Public Property SelectedRunMonth As MonthListObject
        Get
            Return mobj_SelectedRunMonth
        End Get
        Set(ByVal value As MonthListObject)
            ' The selected month's MonthNumber is used to build every work date, so it feeds
            ' preview, validation and conflict checks.
            mobj_SelectedRunMonth = value
            OnPropertyChanged("SelectedRunMonth")
        End Set
    End Property
    ''' <summary>
    ''' Property to get or set selected run revenue item
    ''' </summary>
    Public Property SelectedRevenueItem As WC_RevenueItem
        Get
            Return mobj_SelectedRevenueItem
        End Get
        Set(ByVal value As WC_RevenueItem)
            ' Its ItemNum filters the recurring billings loaded by GetInvoicesPreview.
            mobj_SelectedRevenueItem = value
            OnPropertyChanged("SelectedRevenueItem")
        End Set
    End Property

    Public Property InvoiceDate As Date
        Get
            Return mdte_InvoiceDate
        End Get
        Set(ByVal value As Date)
            ' Changing the date makes IsUsingDefaultDate false unless set back to the
            ' construction-time value.
            mdte_InvoiceDate = value
            OnPropertyChanged("InvoiceDate")
        End Set
    End Property
    Public Property ApplyYear As Integer
        Get
            Return mint_ApplyYear
        End Get
        Set(ByVal value As Integer)
            ' Backs the year used for work dates and month lengths; ValidateBatch reads the field
            ' directly, the other methods read this property.
            mint_ApplyYear = value
            OnPropertyChanged("ApplyYear")
        End Set
    End Property
    Public Property ViewXML As Boolean
        Get
            Return mbol_ViewXML
        End Get
        Set(ByVal value As Boolean)
            mbol_ViewXML = value
            OnPropertyChanged("ViewXML")
        End Set
    End Property
    Public Property IncludeManualInvoicesInDuplicateCheck As Boolean
        Get
            Return mbol_IncludeManualInvoicesInDuplicateCheck
        End Get
        Set(ByVal value As Boolean)
            ' Takes effect on the next validation or conflict lookup; existing warning notes are
            ' not recomputed here.
            mbol_IncludeManualInvoicesInDuplicateCheck = value
            OnPropertyChanged("IncludeManualInvoicesInDuplicateCheck")
        End Set
    End Property


    Public Property NotificationEmailAddress As String
        Get
            Return mstr_NotificationEmailAddress
        End Get
        Set(ByVal value As String)
            ' Starts as the address taken from the application instance during initialization and
            ' may be overwritten through binding.
            mstr_NotificationEmailAddress = value
            OnPropertyChanged("NotificationEmailAddress")
        End Set
    End Property
    Public Property CreationBatchNumber As String
        Get
            Return mstr_CreationBatchNumber
        End Get
        Set(ByVal value As String)
            ' Shown in the preview grid header and replaced automatically when previewing after a
            ' generate.
            mstr_CreationBatchNumber = value
            OnPropertyChanged("CreationBatchNumber")
        End Set
    End Property
    Public Property Memo As String
        Get
            Return mstr_Memo
        End Get
        Set(ByVal value As String)
            mstr_Memo = value
            OnPropertyChanged("Memo")
        End Set
    End Property
End Class
