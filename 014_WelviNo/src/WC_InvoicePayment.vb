' Holds one invoice payment: its amount and dates, posting and batch values, and a set of card and
' billing strings. Each property with a WC_DataStructure marker calls the inherited
' OnPropertyChanged with its own name when assigned. Every value is stored exactly as given.
' Nothing validates, formats or derives a field, and nothing ties the ID fields to the objects
' kept beside them. After the marked columns come a header object, an adjustment list and a flag;
' these start as Nothing or False and change without notification.
Imports System.ComponentModel

Public Class WC_InvoicePayment
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Backing fields for the marked properties. Numbers start at 0, strings at an empty string and
    ''' Posted at False, so an unloaded payment reads as zeros and empty text rather than Nothing.
    ''' </summary>
    Private mint_PaymentID As Integer = 0
    Private mint_PaymentHeaderID As Integer = 0
    ''' <summary>
    ''' InvoiceNumber and InvoiceLineItemID are kept separately. Nothing here checks that the line
    ''' item belongs to that invoice.
    ''' </summary>
    Private mint_InvoiceNumber As Integer = 0
    Private mint_InvoiceLineItemID As Integer = 0
    Private mint_AppliedFromUnappliedPaymentID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Date fields are set to Date.Today at construction, so an unassigned date looks the same as a
    ''' real payment made today.
    ''' </summary>
    Private mdte_PaymentDate As Date = Date.Today
    Private mdte_ApplyDate As Date = Date.Today
    ''' <summary>
    ''' PaymentTypeID and PaymentType are separate values. Changing one does not look up or update
    ''' the other.
    ''' </summary>
    Private mint_PaymentTypeID As Integer = 0
    Private mstr_PaymentType As String = ""
    Private mdbl_Amount As Double = 0.0
    Private mstr_Refno As String = ""
    Private mstr_CheckNum As String = ""
    Private mstr_Notes As String = ""
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mstr_ChangedBy As String = ""
    Private mbol_Posted As Boolean = False
    Private mdte_DatePosted As Date = Date.Today
    Private mstr_Batch_Creation As String = ""
    Private mstr_Batch_Posting As String = ""
    Private mstr_PaymentSource As String = ""
    Private mstr_CC_CreditCardNum As String = ""
    Private mstr_CC_ValidThrough As String = ""
    Private mstr_CC_NameOnCard As String = ""
    Private mstr_CC_BillingAddress1 As String = ""
    Private mstr_CC_BillingAddress2 As String = ""
    Private mstr_CC_BillingCity As String = ""
    Private mstr_CC_BillingState As String = ""
    Private mstr_CC_BillingZip As String = ""
    Private mstr_CC_BillingZipExt As String = ""
    Private mstr_CC_PIN As String = ""
    Private mstr_CC_PhoneNum As String = ""
    Private mstr_PostedBy As String = ""

    ''' <summary>
    ''' Every marked property follows one pattern. The getter returns the backing field, and the
    ''' setter stores the value and then notifies with the matching name, with no equality check, so
    ''' assigning the same value again still notifies.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property PaymentID As Integer
        Get
            Return mint_PaymentID
        End Get
        Set(ByVal value As Integer)
            ' The field is written before notifying, so handlers that read the property during the
            ' notification see the new value.
            mint_PaymentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentHeaderID As Integer
        Get
            Return mint_PaymentHeaderID
        End Get
        Set(ByVal value As Integer)
            mint_PaymentHeaderID = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentHeaderID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property InvoiceNumber As Integer
        Get
            Return mint_InvoiceNumber
        End Get
        Set(ByVal value As Integer)
            mint_InvoiceNumber = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvoiceNumber"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property InvoiceLineItemID As Integer
        Get
            Return mint_InvoiceLineItemID
        End Get
        Set(ByVal value As Integer)
            mint_InvoiceLineItemID = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvoiceLineItemID"))
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0. The class attaches no meaning to 0 and never reads this value itself.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property AppliedFromUnappliedPaymentID As Integer
        Get
            Return mint_AppliedFromUnappliedPaymentID
        End Get
        Set(ByVal value As Integer)
            mint_AppliedFromUnappliedPaymentID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AppliedFromUnappliedPaymentID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentDate As Date
        Get
            Return mdte_PaymentDate
        End Get
        Set(ByVal value As Date)
            mdte_PaymentDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ApplyDate As Date
        Get
            Return mdte_ApplyDate
        End Get
        Set(ByVal value As Date)
            mdte_ApplyDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("ApplyDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentTypeID As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal value As Integer)
            mint_PaymentTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentType As String
        Get
            Return mstr_PaymentType
        End Get
        Set(ByVal value As String)
            mstr_PaymentType = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentType"))
        End Set
    End Property

    ''' <summary>
    ''' Amount is a Double with no sign or range check and is not reconciled with any line item. A
    ''' payment of 50 recorded against a line item of 40 is stored as 50.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Amount As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value
            OnPropertyChanged(New PropertyChangedEventArgs("Amount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Refno As String
        Get
            Return mstr_Refno
        End Get
        Set(ByVal value As String)
            mstr_Refno = value
            OnPropertyChanged(New PropertyChangedEventArgs("Refno"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CheckNum As String
        Get
            Return mstr_CheckNum
        End Get
        Set(ByVal value As String)
            mstr_CheckNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("CheckNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Notes As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged(New PropertyChangedEventArgs("Notes"))
        End Set
    End Property

    ''' <summary>
    ''' Neither date is stamped automatically when other properties change. Both keep their
    ''' construction-day value until assigned.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    ''' <summary>
    ''' ChangedBy is not altered by EmptyChangedBy. The two are set and read independently.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

    ''' <summary>
    ''' Setting Posted does not set DatePosted, Batch_Posting or PostedBy. DatePosted already holds
    ''' today's date while Posted is still False.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Posted As Boolean
        Get
            Return mbol_Posted
        End Get
        Set(ByVal value As Boolean)
            mbol_Posted = value
            OnPropertyChanged(New PropertyChangedEventArgs("Posted"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DatePosted As Date
        Get
            Return mdte_DatePosted
        End Get
        Set(ByVal value As Date)
            mdte_DatePosted = value
            OnPropertyChanged(New PropertyChangedEventArgs("DatePosted"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Batch_Creation As String
        Get
            Return mstr_Batch_Creation
        End Get
        Set(ByVal value As String)
            mstr_Batch_Creation = value
            OnPropertyChanged(New PropertyChangedEventArgs("Batch_Creation"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Batch_Posting As String
        Get
            Return mstr_Batch_Posting
        End Get
        Set(ByVal value As String)
            mstr_Batch_Posting = value
            OnPropertyChanged(New PropertyChangedEventArgs("Batch_Posting"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentSource As String
        Get
            Return mstr_PaymentSource
        End Get
        Set(ByVal value As String)
            mstr_PaymentSource = value
            OnPropertyChanged(New PropertyChangedEventArgs("PaymentSource"))
        End Set
    End Property

    ''' <summary>
    ''' The card and billing fields from here down are plain strings, returned exactly as assigned
    ''' with no formatting or length check. Each assignment notifies under its own name.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CC_CreditCardNum As String
        Get
            Return mstr_CC_CreditCardNum
        End Get
        Set(ByVal value As String)
            mstr_CC_CreditCardNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_CreditCardNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_ValidThrough As String
        Get
            Return mstr_CC_ValidThrough
        End Get
        Set(ByVal value As String)
            mstr_CC_ValidThrough = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_ValidThrough"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_NameOnCard As String
        Get
            Return mstr_CC_NameOnCard
        End Get
        Set(ByVal value As String)
            mstr_CC_NameOnCard = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_NameOnCard"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingAddress1 As String
        Get
            Return mstr_CC_BillingAddress1
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingAddress1 = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_BillingAddress1"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingAddress2 As String
        Get
            Return mstr_CC_BillingAddress2
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingAddress2 = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_BillingAddress2"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingCity As String
        Get
            Return mstr_CC_BillingCity
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingCity = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_BillingCity"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingState As String
        Get
            Return mstr_CC_BillingState
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingState = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_BillingState"))
        End Set
    End Property

    ''' <summary>
    ''' Zip and its extension are separate strings, so leading zeros are kept and an empty extension
    ''' stays empty rather than becoming 0.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CC_BillingZip As String
        Get
            Return mstr_CC_BillingZip
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingZip = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_BillingZip"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingZipExt As String
        Get
            Return mstr_CC_BillingZipExt
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingZipExt = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_BillingZipExt"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_PIN As String
        Get
            Return mstr_CC_PIN
        End Get
        Set(ByVal value As String)
            mstr_CC_PIN = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_PIN"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_PhoneNum As String
        Get
            Return mstr_CC_PhoneNum
        End Get
        Set(ByVal value As String)
            mstr_CC_PhoneNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("CC_PhoneNum"))
        End Set
    End Property

    ''' <summary>
    ''' PostedBy is independent of Posted, so either can be set without the other.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property PostedBy As String
        Get
            Return mstr_PostedBy
        End Get
        Set(ByVal value As String)
            mstr_PostedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("PostedBy"))
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing, so callers must check it before use. Assigning a header does not update
    ''' PaymentHeaderID, and changing PaymentHeaderID does not load or clear this object.
    ''' </summary>
    Private mobj_PaymentHeader As WC_PaymentHeader = Nothing
    Public Property PaymentHeader As WC_PaymentHeader
        Get
            Return mobj_PaymentHeader
        End Get
        Set
            mobj_PaymentHeader = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing, unlike WC_InvoiceLineItem, whose Adjustments list starts empty, so code
    ''' must check for Nothing before enumerating or adding. The setter keeps the caller's list
    ''' reference without copying it.
    ''' </summary>
    Private mlst_Adjustments As List(Of WC_Adjustment) = Nothing
    Public Property Adjustments As List(Of WC_Adjustment)
        Get
            Return mlst_Adjustments
        End Get
        Set
            mlst_Adjustments = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain flag with no notification and no marker. Nothing in this class reads it or clears
    ''' ChangedBy when it is set, so its effect depends entirely on callers.
    ''' </summary>
    Private mbol_EmptyChangedBy As Boolean
    Public Property EmptyChangedBy As Boolean
        Get
            Return mbol_EmptyChangedBy
        End Get
        Set
            mbol_EmptyChangedBy = Value
        End Set
    End Property
End Class
