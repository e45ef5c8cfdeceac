''' <summary>
''' One row of SalesOpportunityHistory: a snapshot of a sales opportunity (WC_SalesOpportunityHistoryManager
''' reads and writes it column by column).
''' </summary>
<Serializable>
Public Class WC_SalesOpportunityHistory
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' The Date properties start as Nothing, which for a Date is Date.MinValue and not a null. Code
    ''' that needs to tell "no date" from a real one must compare against Date.MinValue.
    ''' </summary>
    Public Property SalesHistoryID As Integer = 0
    Public Property DateCreated As Date = Nothing
    Public Property DateChanged As Date = Nothing
    Public Property SalesID As Integer = 0
    Public Property ProfileID As Integer = 0
    Public Property WorkingWithProfileID As Integer = 0
    Public Property ReferredByProfileID As Integer = 0
    Public Property ItemNum As Integer = 0
    ''' <summary>
    ''' Probability is plain text, so no numeric range is enforced here.
    ''' </summary>
    Public Property Probability As String = ""
    Public Property EsitmatedClose As Date = Nothing
    ''' <summary>
    ''' Money amounts here are Double: EstimatedAmount, ActualAmount, InitialPayment and both
    ''' renewal amounts. Sums of these can carry binary rounding, so round before comparing or
    ''' displaying cents.
    ''' </summary>
    Public Property EstimatedAmount As Double = 0
    Public Property Descr As String = ""
    Public Property AssignedTo As Integer = 0
    ''' <summary>
    ''' Closed, Expired, Lost and Started each pair a flag with a date. Nothing in this class keeps
    ''' a pair in step, so a flag can be True while its date is still Date.MinValue.
    ''' </summary>
    Public Property Closed As Boolean = False
    Public Property ClosedDate As Date = Nothing
    Public Property Expired As Boolean = False
    Public Property ExpireDate As Date = Nothing
    Public Property ActualAmount As Double = 0
    Public Property Source As String = ""
    Public Property Lost As Boolean = False
    Public Property LostDate As Date = Nothing
    Public Property LostReason As String = ""
    Public Property Started As Boolean = False
    Public Property DateStarted As Date = Nothing
    Public Property CreatedBy As String = ""
    Public Property LastChangedBy As String = ""
    Public Property LastChangeDate As Date = Nothing
    Public Property InitialPayment As Double = 0
    Public Property ProposalDescr As String = ""
    Public Property RenewalAmount As Double = 0
    Public Property AgreementDescr As String = ""
    Public Property PaymentTerms As String = ""
    Public Property ProposalURL As String = ""
    Public Property AgreementURL As String = ""
    Public Property ProjectID As Integer = 0
    Public Property DateInserted As Date = Nothing
    Public Property ActualRenewalAmount As Double = 0

End Class
