' Describes one payment header: the paying profile, payment and apply dates, type, amount,
' reference and check numbers, notes, audit and posting fields, batch labels, payment source, card
' and billing details, and the invoice payments it covers. Every setter marked with
' WC_DataStructure(True) stores its value and then raises the base class change notification with
' a PropertyChangedEventArgs. InvoicePayments and EmptyChangedBy carry neither the attribute nor a
' notification. No setter validates, trims or updates another property, so fields such as
' DateChanged, Posted and DatePosted stay consistent only if callers set them together.
Imports System.Windows
Imports System.ComponentModel

Public Class WC_PaymentHeader
    Inherits WC_DataStructureBase


    'private
    Private mint_PaymentHeaderID As Integer = 0
    ''' <summary>
    ''' 0 until assigned, and nothing here checks it against an actual profile.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' PaymentDate and ApplyDate both start at the day of construction but are independent
    ''' afterwards; changing one never moves the other.
    ''' </summary>
    Private mdte_PaymentDate As Date = Date.Today
    Private mdte_ApplyDate As Date = Date.Today
    Private mint_PaymentTypeID As Integer = 0
    ''' <summary>
    ''' A Double, so amounts summed from InvoicePayments may differ from this total by tiny
    ''' fractions; nothing here recomputes it from that list.
    ''' </summary>
    Private mdbl_Amount As Double = 0
    ''' <summary>
    ''' Refno and CheckNum are separate strings, and nothing here requires CheckNum for any
    ''' particular PaymentTypeID.
    ''' </summary>
    Private mstr_Refno As String = ""
    Private mstr_CheckNum As String = ""
    Private mstr_Notes As String = ""
    ''' <summary>
    ''' Audit dates default to the construction day, so a loaded header must have both overwritten
    ''' or it reports being created and changed today.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mstr_ChangedBy As String = ""
    ''' <summary>
    ''' Posted starts False while DatePosted already holds today, so read Posted, not DatePosted, to
    ''' decide whether the header has been posted.
    ''' </summary>
    Private mbol_Posted As Boolean = False
    Private mdte_DatePosted As Date = Date.Today
    ''' <summary>
    ''' Two independent batch labels, both empty until set; setting Posted fills in neither
    ''' Batch_Posting nor PostedBy.
    ''' </summary>
    Private mstr_Batch_Creation As String = ""
    Private mstr_Batch_Posting As String = ""
    Private mstr_PaymentSource As String = ""
    ''' <summary>
    ''' Card and billing values from here down are held as given, with no masking, formatting or
    ''' check of card number, expiry or ZIP.
    ''' </summary>
    Private mstr_CC_CreditCardNum As String = ""
    Private mstr_CC_ValidThrough As String = ""
    Private mstr_CC_NameOnCard As String = ""
    Private mstr_CC_BillingAddress1 As String = ""
    Private mstr_CC_BillingAddress2 As String = ""
    Private mstr_CC_BillingCity As String = ""
    Private mstr_CC_BillingState As String = ""
    Private mstr_CC_BillingZip As String = ""
    ''' <summary>
    ''' Kept apart from CC_BillingZip, and nothing here joins the two.
    ''' </summary>
    Private mstr_CC_BillingZipExt As String = ""
    Private mstr_CC_PIN As String = ""
    Private mstr_CC_PhoneNum As String = ""
    Private mstr_CC_TypeOfCard As String = ""
    Private mstr_PostedBy As String = ""
    ''' <summary>
    ''' Each header gets its own empty list, so adding items never affects another instance; the
    ''' setter can still replace it, including with Nothing.
    ''' </summary>
    Private mlst_InvoicePayments As New List(Of WC_InvoicePayment)

    ''' <summary>
    ''' Has no initializer, so it is False until set; no other member here reads it or changes
    ''' ChangedBy.
    ''' </summary>
    Private mbol_EmptyChangedBy As Boolean

    'public

    <WC_DataStructure(True)>
    Public Property PaymentHeaderID() As Integer
        Get
            Return mint_PaymentHeaderID
        End Get
        Set(ByVal value As Integer)
            mint_PaymentHeaderID = value
            ' The notification follows the assignment, so listeners reading the property see the
            ' new value; it is raised even when the value is unchanged.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentHeaderID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentDate() As Date
        Get
            Return mdte_PaymentDate
        End Get
        Set(ByVal value As Date)
            mdte_PaymentDate = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ApplyDate() As Date
        Get
            Return mdte_ApplyDate
        End Get
        Set(ByVal value As Date)
            mdte_ApplyDate = value
            ' Any date is accepted, including one before PaymentDate; no ordering between the two
            ' is enforced.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ApplyDate"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal value As Integer)
            ' Only the numeric ID is stored; nothing here resolves it to a payment type or checks
            ' that the card fields fit it.
            mint_PaymentTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Amount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Refno() As String
        Get
            Return mstr_Refno
        End Get
        Set(ByVal value As String)
            mstr_Refno = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Refno"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CheckNum() As String
        Get
            Return mstr_CheckNum
        End Get
        Set(ByVal value As String)
            mstr_CheckNum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CheckNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Notes"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            ' Only this setter changes DateChanged, so edits through other properties leave it at
            ' its old value.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            ' Holds whatever text the caller passes; it is not filled in automatically when other
            ' properties change.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Posted() As Boolean
        Get
            Return mbol_Posted
        End Get
        Set(ByVal value As Boolean)
            mbol_Posted = value
            ' Setting Posted does not stamp DatePosted or PostedBy, so set those too when marking
            ' a header posted.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Posted"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DatePosted() As Date
        Get
            Return mdte_DatePosted
        End Get
        Set(ByVal value As Date)
            mdte_DatePosted = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DatePosted"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Batch_Creation() As String
        Get
            Return mstr_Batch_Creation
        End Get
        Set(ByVal value As String)
            mstr_Batch_Creation = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Batch_Creation"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Batch_Posting() As String
        Get
            Return mstr_Batch_Posting
        End Get
        Set(ByVal value As String)
            mstr_Batch_Posting = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Batch_Posting"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentSource() As String
        Get
            Return mstr_PaymentSource
        End Get
        Set(ByVal value As String)
            mstr_PaymentSource = value
            ' Free text, with no list of allowed sources checked here.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PaymentSource"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_CreditCardNum() As String
        Get
            Return mstr_CC_CreditCardNum
        End Get
        Set(ByVal value As String)
            mstr_CC_CreditCardNum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_CreditCardNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_ValidThrough() As String
        Get
            Return mstr_CC_ValidThrough
        End Get
        Set(ByVal value As String)
            ' Kept as a string, so no month or year format is parsed or validated, and past expiry
            ' values are accepted.
            mstr_CC_ValidThrough = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_ValidThrough"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_NameOnCard() As String
        Get
            Return mstr_CC_NameOnCard
        End Get
        Set(ByVal value As String)
            mstr_CC_NameOnCard = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_NameOnCard"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingAddress1() As String
        Get
            Return mstr_CC_BillingAddress1
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingAddress1 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_BillingAddress1"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingAddress2() As String
        Get
            Return mstr_CC_BillingAddress2
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingAddress2 = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_BillingAddress2"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingCity() As String
        Get
            Return mstr_CC_BillingCity
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingCity = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_BillingCity"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingState() As String
        Get
            Return mstr_CC_BillingState
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingState = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_BillingState"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingZip() As String
        Get
            Return mstr_CC_BillingZip
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingZip = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_BillingZip"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_BillingZipExt() As String
        Get
            Return mstr_CC_BillingZipExt
        End Get
        Set(ByVal value As String)
            mstr_CC_BillingZipExt = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_BillingZipExt"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_PIN() As String
        Get
            Return mstr_CC_PIN
        End Get
        Set(ByVal value As String)
            mstr_CC_PIN = value
            ' The PIN is stored and returned as plain text, like every other card field here.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_PIN"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_PhoneNum() As String
        Get
            Return mstr_CC_PhoneNum
        End Get
        Set(ByVal value As String)
            mstr_CC_PhoneNum = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_PhoneNum"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CC_TypeOfCard() As String
        Get
            Return mstr_CC_TypeOfCard
        End Get
        Set(ByVal value As String)
            mstr_CC_TypeOfCard = value
            ' Stored as given and not derived from CC_CreditCardNum, so the two can disagree.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CC_TypeOfCard"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PostedBy() As String
        Get
            Return mstr_PostedBy
        End Get
        Set(ByVal value As String)
            mstr_PostedBy = value
            ' Set independently of Posted, so clearing Posted leaves PostedBy and DatePosted
            ' unchanged.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PostedBy"))
        End Set
    End Property
    ''' <summary>
    ''' Not marked with WC_DataStructure(True), unlike the scalar properties above.
    ''' </summary>
    Public Property InvoicePayments As List(Of WC_InvoicePayment)
        Get
            Return mlst_InvoicePayments
        End Get
        Set(ByVal value As List(Of WC_InvoicePayment))
            ' Replacing the list raises no change notification, so bound views keep showing the
            ' old list until they are refreshed.
            mlst_InvoicePayments = value
        End Set
    End Property

    Public Property EmptyChangedBy As Boolean
        Get
            Return mbol_EmptyChangedBy
        End Get
        Set(ByVal value As Boolean)
            mbol_EmptyChangedBy = value
        End Set
    End Property


End Class
