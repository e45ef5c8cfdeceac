' Collects auto-generation warnings in one observable collection and answers every display
' question by scanning it on each read: the joined message text, whether invoice numbers exist,
' which view buttons to show, and flat lists of invoice numbers and billing IDs. Because those
' values are computed rather than stored, replacing the collection must be followed by change
' notifications for them, which the setter sends through RaisePropertyChangedEvents. Alongside the
' notes the view model keeps its own WC_Billing, filled field by field from the caller's record.
' The second class is a one-page credit card refund wizard whose navigation answers combine
' base-class page state with the single page index 0.
Option Explicit On
Option Strict Off

Imports WelviNo
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Text


''' <summary>
''' Collect auto generate info in a list and make it available to a calling panel
''' </summary>
Public Class WC_BillingAutoGenViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Starts as an empty collection, so every property that scans it gives False, an empty string
    ''' or an empty list until notes are added or the collection is replaced.
    ''' </summary>
    Private mcol_AutoGenerateNotes As New WC_ObservableCollection(Of WC_AutoGenerateInfo)

    ''' <summary>
    ''' Holds the billing this view model works on; the copy constructor fills it field by field,
    ''' and the Billing setter can swap in another instance outright.
    ''' </summary>
    Private _billing As New WC_Billing

    ''' <summary>
    ''' Leaves the notes empty and the billing as a new default WC_Billing.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Assigns each listed field onto the instance made by the field initializer, so _billing is a
    ''' separate object from the argument; billing is never reassigned here, so ByRef has no effect
    ''' on the caller's variable.
    ''' </summary>
    Public Sub New(ByRef billing As WC_Billing)
        Me._billing.AmountPerCycle = billing.AmountPerCycle
        Me._billing.AnchorDay = billing.AnchorDay
        Me._billing.AnchorMonth = billing.AnchorMonth
        Me._billing.ApplyDateDay = billing.ApplyDateDay
        Me._billing.ARBID = billing.ARBID
        Me._billing.Attention = billing.Attention
        Me._billing.BasePrice = billing.BasePrice
        Me._billing.BillingCycle = billing.BillingCycle
        Me._billing.BillingExpireDate = billing.BillingExpireDate
        Me._billing.BillingExpires = billing.BillingExpires
        Me._billing.BillingID = billing.BillingID
        Me._billing.BillManually = billing.BillManually
        Me._billing.BTAddress1 = billing.BTAddress1
        Me._billing.BTAddress2 = billing.BTAddress2
        Me._billing.BTCity = billing.BTCity
        Me._billing.BTName = billing.BTName
        Me._billing.BTState = billing.BTState
        Me._billing.BTZip = billing.BTZip
        Me._billing.BTZipExt = billing.BTZipExt
        Me._billing.ChangedBy = billing.ChangedBy
        Me._billing.CommunicateWithProfileID = billing.CommunicateWithProfileID
        Me._billing.Contract = billing.Contract
        Me._billing.DateChanged = billing.DateChanged
        Me._billing.DateCreated = billing.DateCreated
        Me._billing.DateInactive = billing.DateInactive
        Me._billing.Descr = billing.Descr
        Me._billing.FairShare = billing.FairShare
        Me._billing.FlatFee = billing.FlatFee
        Me._billing.Inactive = billing.Inactive
        Me._billing.InvoiceSeparately = billing.InvoiceSeparately
        Me._billing.IsARB = billing.IsARB
        Me._billing.ItemNum = billing.ItemNum
        Me._billing.Notes = billing.Notes
        Me._billing.PledgeID = billing.PledgeID
        Me._billing.ProfileASF = billing.ProfileASF
        Me._billing.ProfileID = billing.ProfileID
        Me._billing.Quantity = billing.Quantity
        Me._billing.RevenueItem = billing.RevenueItem
        Me._billing.ServicePeriod_EndPeriodDay = billing.ServicePeriod_EndPeriodDay
        Me._billing.ServicePeriod_StartPeriodDay = billing.ServicePeriod_StartPeriodDay
        Me._billing.SoldBy = billing.SoldBy
        Me._billing.STAddress1 = billing.STAddress1
        Me._billing.STAddress2 = billing.STAddress2
        Me._billing.StartingYear = billing.StartingYear
        Me._billing.STCity = billing.STCity
        Me._billing.STName = billing.STName
        Me._billing.STState = billing.STState
        Me._billing.STZip = billing.STZip
        Me._billing.STZipExt = billing.STZipExt
        Me._billing.Taxable = billing.Taxable
        Me._billing.UnitPrice = billing.UnitPrice
        Me._billing.YearlyAmount = billing.YearlyAmount
        Me._billing.Options = billing.Options
    End Sub
    Public Property AutoGenerateNotes As WC_ObservableCollection(Of WC_AutoGenerateInfo)
        Get
            Return mcol_AutoGenerateNotes
        End Get
        Set(value As WC_ObservableCollection(Of WC_AutoGenerateInfo))
            mcol_AutoGenerateNotes = value
            ' Every derived flag and string depends on the collection, so replacing it raises
            ' notifications for them too; adding or removing items in the existing collection does
            ' not pass through this setter.
            RaisePropertyChangedEvents()
        End Set
    End Property
    ''' <summary>
    ''' Create a function to trigger these property chaned events when the mcol_AutoGenerateNotes
    ''' collection is changed
    ''' </summary>
    Public Sub RaisePropertyChangedEvents()
        ' The names are literal strings and must match the property names exactly, or bound
        ' controls will not refresh.
        OnPropertyChanged("AutoGenerateNotes")
        OnPropertyChanged("AutoGenerateNotesString")
        OnPropertyChanged("HasInvoiceNums")
        OnPropertyChanged("ShowViewInvoice")
        OnPropertyChanged("ShowViewBilling")
    End Sub
    Public ReadOnly Property HasAutoGenerateNotes() As Boolean
        Get
            ' True as soon as the collection holds at least one note, whatever its reason.
            Return mcol_AutoGenerateNotes.Count > 0
        End Get
    End Property
    Public ReadOnly Property AutoGenerateNotesString() As String
        Get
            ' Joins message texts with a CRLF only between entries, never before the first or
            ' after the last: notes "A" and "B" give "A", CRLF, "B"; an empty collection gives an
            ' empty string.
            Dim autoGenerateNotes As New StringBuilder()

            Dim idx As Integer = 0

            For Each logEntry As WC_AutoGenerateInfo In Me.AutoGenerateNotes
                If idx > 0 Then autoGenerateNotes.Append(vbCrLf)
                autoGenerateNotes.Append(logEntry.MessageText)

                idx += 1
            Next

            Return autoGenerateNotes.ToString()
        End Get
    End Property
    ''' <summary>
    ''' used for setting the visibility of viewinvoice button
    ''' </summary>
    Public ReadOnly Property HasInvoiceNums As Boolean
        Get
            Dim yesHasInvoiceNums As Boolean = False
            ' Scans every note without stopping early; the result is True if any one note reports
            ' invoice numbers.
            For Each info As WC_AutoGenerateInfo In mcol_AutoGenerateNotes
                If info.HasInvoiceNums = True Then
                    yesHasInvoiceNums = True
                End If
            Next
            Return yesHasInvoiceNums
        End Get
    End Property

    Public ReadOnly Property ShowViewBilling As Boolean
        Get
            Dim show As Boolean = False
            ' Turns on for any note with an expired billing or an already-run billing, and for a
            ' duplicate billing item only when that note carries at least one billing ID; other
            ' reasons, or no notes, leave it False.
            For Each info As WC_AutoGenerateInfo In mcol_AutoGenerateNotes
                If info.WarningReason = WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingExpired Then
                    show = True
                ElseIf info.WarningReason = WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingAlreadyRun Then
                    show = True
                ElseIf info.WarningReason = WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.DuplicateBillingItem Then
                    'the billing profile might be billmanually and have multiple items, the first is good but subsequent items won't billing have billingid set
                    'all billingids from the main billing will be the same only if the profile is charged off the same revenue item (fs rates to go from Support to Payroll)
                    If info.BillingIDs.Count > 0 Then
                        show = True
                    End If
                End If
            Next

            Return show
        End Get
    End Property

    Public ReadOnly Property ShowViewInvoice As Boolean
        Get
            ' Only the already-run reason counts here; other reasons are ignored.
            Dim anyBillingAlreadyRun As Boolean = False
            For Each info As WC_AutoGenerateInfo In mcol_AutoGenerateNotes
                If info.WarningReason = WC_AutoGenerateInvoicesViewModel.AutoGenerateWarningReason.BillingAlreadyRun Then
                    anyBillingAlreadyRun = True
                Else
                    'do nothing
                End If
            Next

            ' The two conditions may come from different notes: one note with BillingAlreadyRun
            ' and no invoices plus another note with invoice 101 gives True. And is not
            ' short-circuiting, so the HasInvoiceNums scan runs even when the first side is False.
            If anyBillingAlreadyRun = True And HasInvoiceNums Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public ReadOnly Property InvoiceNumbers As List(Of Integer)
        Get
            ' Builds a new list on each read, appending invoice numbers in note order and keeping
            ' duplicates: notes holding [5, 6] and [6] give [5, 6, 6].
            Dim lst As New List(Of Integer)

            For Each info As WC_AutoGenerateInfo In AutoGenerateNotes
                If info.HasInvoiceNums Then
                    For Each num As Integer In info.InvoiceNums
                        lst.Add(num)
                    Next
                End If
            Next

            Return lst
        End Get
    End Property

    Public ReadOnly Property BillingIDs As List(Of Integer)
        Get
            ' Flattens billing IDs the same way, in note order with duplicates kept.
            Dim lst As New List(Of Integer)

            For Each info As WC_AutoGenerateInfo In AutoGenerateNotes
                If info.BillingIDs.Count > 0 Then
                    For Each num As Integer In info.BillingIDs
                        lst.Add(num)
                    Next
                End If
            Next

            Return lst
        End Get
    End Property
    ''' <summary>
    ''' The setter raises no change notification and stores the given instance itself, so later
    ''' edits through the caller's reference are visible here.
    ''' </summary>
    Public Property Billing As WC_Billing
        Get
            Return _billing
        End Get
        Set(value As WC_Billing)
            _billing = value
        End Set
    End Property
End Class

Partial Public Class WC_CCRefundWizardViewModel
    Inherits WC_WizardViewModelBase

    ''' <summary>
    ''' Page indexes; WizardStart (0) is the only member, so the slide-number properties accept only
    ''' index 0.
    ''' </summary>
    Private Enum EnumWizardPageName
        WizardStart = 0

    End Enum

    Public Sub New()
        MyBase.New()
        ' Title shown for the wizard.
        Me.DisplayName = "Credit Card Refund Tool"
    End Sub

    Protected Overrides Sub OnDispose()

    End Sub

    Public Overrides Sub WizardOnNewPageCommand()

    End Sub

    Public Overrides ReadOnly Property CanBack As Boolean
        Get
            ' Back is refused on the summary page whatever the page reports; elsewhere it follows
            ' WizardPageCanGoBack.
            If WizardIsOnSummaryPage Then
                Return False
            Else
                If WizardPageCanGoBack() Then
                    Return True
                Else
                    Return False
                End If
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property CanFinish As Boolean
        Get
            ' Finish is offered only on the last page and never on the summary page.
            If WizardIsOnSummaryPage Then
                Return False
            Else
                If Me.WizardIsOnLastPage() Then
                    Return True
                Else
                    Return False
                End If
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property CanNext As Boolean
        Get
            ' Next needs three things at once: not on the summary page, the page allows it, and
            ' the current index is WizardStart; any other index gives False.
            If WizardIsOnSummaryPage Then
                Return False
            Else
                If WizardPageCanGoNext() Then
                    If WizardCurrentPageIndex = EnumWizardPageName.WizardStart Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            End If
        End Get
    End Property

    Public Overrides Sub FinishCommand()


    End Sub


    Public Overrides ReadOnly Property FinishCommandExecutedConfirmationMessage As String
        Get
            Return "Refund saved."
        End Get
    End Property

    Public Overrides ReadOnly Property FinishCommandPreExecutionConfirmationMessage As String
        Get
            Return "Are you sure you want to save these credit card refund(s)?"
        End Get
    End Property

    Public Overrides ReadOnly Property NextSlideNumber As Integer
        Get
            ' CType accepts any integer, so an index outside the enum falls to Case Else and
            ' throws; index 0 maps to 0 in both directions.
            Select Case CType(Me.WizardCurrentPageIndex, EnumWizardPageName)
                Case EnumWizardPageName.WizardStart
                    Return EnumWizardPageName.WizardStart
                Case Else
                    Throw New Exception("Specified page is out-of-bounds for the current page collection")
            End Select
        End Get
    End Property

    Public Overrides ReadOnly Property PreviousSlideNumber As Integer
        Get
            ' Mirrors NextSlideNumber: index 0 stays at 0 and any other index throws.
            Select Case CType(Me.WizardCurrentPageIndex, EnumWizardPageName)
                Case EnumWizardPageName.WizardStart
                    Return EnumWizardPageName.WizardStart
                Case Else
                    Throw New Exception("Specified page is out-of-bounds for the current page collection")
            End Select
        End Get
    End Property
End Class
