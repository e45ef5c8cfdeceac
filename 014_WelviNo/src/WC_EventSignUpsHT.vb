' Holds one event sign-up: who registered, with address and contact data, how many attend, pricing
' and paid state, an organization flag, card payment details, and some lookup and status fields at
' the end. Each settable property stores its backing field and then raises a change notification
' through the base class. Some setters also announce derived read-only properties (FullName,
' NeedsProfileID, PaymentTypeName, NeedsPaymentTypeID) so that bound views recompute them. The
' derived properties are evaluated from the stored fields on every read and nothing is cached.
' Properties declared before ProfileReportName carry WC_DataStructure(True); ProfileReportName and
' the ones after it do not.
Imports System.ComponentModel

Public Class WC_EventSignUpsHT
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Only calls the base constructor; every field starts at the default given in its declaration
    ''' below.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Integer ids default to 0, and NeedsProfileID treats a ProfileID of 0 as missing.
    ''' </summary>
    Private mint_EventSignUpID As Int32 = 0
    Private mint_EventID As Int32 = 0
    Private mint_ProfileID As Int32 = 0
    Private mstr_FName As String = ""
    Private mstr_LName As String = ""
    Private mstr_Phone As String = ""
    Private mstr_Ext As String = ""
    Private mstr_Email As String = ""
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_ZipExt As String = ""
    Private mstr_Comments As String = ""
    ''' <summary>
    ''' Both timestamps start at the same fixed sentinel date literal until a caller sets them, so
    ''' code that tests for "never set" has to compare against that literal.
    ''' </summary>
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mstr_Prefix As String = ""
    Private mstr_Suffix As String = ""
    ''' <summary>
    ''' Attendees, EventPriceID, Amount and Quantity are stored as given; nothing in this class
    ''' derives one from another or checks their ranges.
    ''' </summary>
    Private mint_Attendees As Int32 = 0
    Private mbol_Paid As Boolean = False
    Private mint_EventPriceID As Int32 = 0
    Private mdbl_Amount As Double = 0.0
    Private mdbl_Quantity As Double = 0.0
    ''' <summary>
    ''' When OrgInd is True, FullName returns OrgName in place of the person's first and last names.
    ''' </summary>
    Private mbol_OrgInd As Boolean = False

    Private mstr_OrgName As String = ""
    Private mstr_PaymentType As String = ""
    Private mstr_CC_NameOnCard As String = ""
    Private mstr_CC_BillingAddress As String = ""
    Private mstr_CC_City As String = ""
    Private mstr_CC_State As String = ""
    Private mstr_CC_Zip As String = ""
    ''' <summary>
    ''' HasOnlinePayment and NeedsPaymentTypeID are both computed from whether CC_CardNumber is
    ''' non-empty.
    ''' </summary>
    Private mstr_CC_CardNumber As String = ""
    Private mstr_CC_SecurityCode As String = ""
    ''' <summary>
    ''' Expiry month and year are separate integers with no range check; 0 is the initial value.
    ''' </summary>
    Private mint_CC_MonthExpire As Int32 = 0
    Private mint_CC_YearExpire As Int32 = 0
    Private mstr_CC_TypeOfCard As String = ""

    Private mint_SurveyResponseID As Int32 = 0

    'Additional Fields for Service Tag and Posting Automation
    Private mstr_ProfileReportName As String = ""
    ''' <summary>
    ''' A PaymentTypeID of 0 is the starting value, and while a card number is present it makes
    ''' NeedsPaymentTypeID True.
    ''' </summary>
    Private mint_PaymentTypeID As Integer = 0
    Private mstr_PaymentTypeName As String = ""
    Private mbol_ZeroProfileIDOK As Boolean = False
    Private mbol_NeedsMoreInfo As Boolean = False
    Private mbol_ProfileMember As Boolean = False

    ''' <summary>
    ''' Every notifying setter follows the same order: assign the field first, then raise the
    ''' notification with the property's exact name, so a listener that reads back sees the new
    ''' value; a misspelled name would leave bindings showing the old one.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property EventSignUpID() As Int32
        Get
            Return mint_EventSignUpID
        End Get
        Set(ByVal Value As Int32)
            mint_EventSignUpID = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("EventSignUpID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property EventID() As Int32
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Int32)
            mint_EventID = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("EventID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ProfileID() As Int32
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Int32)
            mint_ProfileID = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
            ' NeedsProfileID is derived from ProfileID, so it is announced here; without this, a
            ' bound view would keep the old need state after the id changes.
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("NeedsProfileID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property FName() As String
        Get
            Return mstr_FName
        End Get
        Set(ByVal Value As String)
            mstr_FName = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("FName"))
            ' FullName is built from FName and LName, so it is re-announced whenever either of
            ' them changes.
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("FullName"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property LName() As String
        Get
            Return mstr_LName
        End Get
        Set(ByVal Value As String)
            mstr_LName = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("LName"))
            ' Same reason as in FName: LName is part of FullName.
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("FullName"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal Value As String)
            mstr_Phone = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Phone"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Ext() As String
        Get
            Return mstr_Ext
        End Get
        Set(ByVal Value As String)
            mstr_Ext = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Ext"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Email"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal Value As String)
            mstr_Address1 = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Address1"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal Value As String)
            mstr_Address2 = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Address2"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("City"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("State"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Zip"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal Value As String)
            mstr_ZipExt = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("ZipExt"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Comments() As String
        Get
            Return mstr_Comments
        End Get
        Set(ByVal Value As String)
            mstr_Comments = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Comments"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(ByVal Value As Date)
            mdte_DateCreated = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(ByVal Value As Date)
            ' DateChanged is stored exactly as given; nothing here updates it when other
            ' properties change.
            mdte_DateChanged = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Prefix() As String
        Get
            Return mstr_Prefix
        End Get
        Set(ByVal Value As String)
            mstr_Prefix = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Prefix"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Suffix() As String
        Get
            Return mstr_Suffix
        End Get
        Set(ByVal Value As String)
            mstr_Suffix = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Suffix"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Attendees() As Int32
        Get
            Return mint_Attendees
        End Get
        Set(ByVal Value As Int32)
            mint_Attendees = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Attendees"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Paid() As Boolean
        Get
            Return mbol_Paid
        End Get
        Set(ByVal Value As Boolean)
            mbol_Paid = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Paid"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property EventPriceID() As Int32
        Get
            Return mint_EventPriceID
        End Get
        Set(ByVal Value As Int32)
            mint_EventPriceID = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("EventPriceID"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal Value As Double)
            mdbl_Amount = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Amount"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property Quantity() As Double
        Get
            Return mdbl_Quantity
        End Get
        Set(ByVal Value As Double)
            mdbl_Quantity = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("Quantity"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property OrgInd() As Boolean
        Get
            Return mbol_OrgInd
        End Get
        Set(ByVal Value As Boolean)
            mbol_OrgInd = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("OrgInd"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(ByVal Value As String)
            mstr_OrgName = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("OrgName"))
            ' When OrgInd is True, FullName returns OrgName, so FullName is re-announced here as
            ' well.
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("FullName"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property PaymentType() As String
        Get
            Return mstr_PaymentType
        End Get
        Set(ByVal Value As String)
            mstr_PaymentType = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("PaymentType"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_NameOnCard() As String
        Get
            Return mstr_CC_NameOnCard
        End Get
        Set(ByVal Value As String)
            mstr_CC_NameOnCard = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_NameOnCard"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_BillingAddress() As String
        Get
            Return mstr_CC_BillingAddress
        End Get
        Set(ByVal Value As String)
            mstr_CC_BillingAddress = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_BillingAddress"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_City() As String
        Get
            Return mstr_CC_City
        End Get
        Set(ByVal Value As String)
            mstr_CC_City = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_City"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_State() As String
        Get
            Return mstr_CC_State
        End Get
        Set(ByVal Value As String)
            mstr_CC_State = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_State"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_Zip() As String
        Get
            Return mstr_CC_Zip
        End Get
        Set(ByVal Value As String)
            mstr_CC_Zip = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_Zip"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_CardNumber() As String
        Get
            Return mstr_CC_CardNumber
        End Get
        Set(ByVal Value As String)
            ' HasOnlinePayment and NeedsPaymentTypeID read this value fresh on each access.
            mstr_CC_CardNumber = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_CardNumber"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_SecurityCode() As String
        Get
            Return mstr_CC_SecurityCode
        End Get
        Set(ByVal Value As String)
            mstr_CC_SecurityCode = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_SecurityCode"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_MonthExpire() As Int32
        Get
            Return mint_CC_MonthExpire
        End Get
        Set(ByVal Value As Int32)
            mint_CC_MonthExpire = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_MonthExpire"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_YearExpire() As Int32
        Get
            Return mint_CC_YearExpire
        End Get
        Set(ByVal Value As Int32)
            mint_CC_YearExpire = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_YearExpire"))
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property CC_TypeOfCard As String
        Get
            Return mstr_CC_TypeOfCard
        End Get
        Set(ByVal value As String)
            mstr_CC_TypeOfCard = value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("CC_TypeOfCard"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property SurveyResponseID() As Int32
        Get
            Return mint_SurveyResponseID
        End Get
        Set(ByVal Value As Int32)
            mint_SurveyResponseID = Value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("SurveyResponseID"))
        End Set
    End Property

    Public Property ProfileReportName As String
        Get
            ' ProfileReportName is stored separately from FName, LName and FullName and is not
            ' derived from them.
            Return mstr_ProfileReportName
        End Get
        Set(value As String)
            mstr_ProfileReportName = value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("ProfileReportName"))
        End Set
    End Property

    Public Property ProfileMember As Boolean
        Get
            Return mbol_ProfileMember
        End Get
        Set(value As Boolean)
            mbol_ProfileMember = value
        End Set
    End Property

    Public Property PaymentTypeID As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(value As Integer)
            mint_PaymentTypeID = value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("PaymentTypeID"))
            ' PaymentTypeName has its own backing field, and this setter leaves that field
            ' unchanged. The notification only prompts listeners to read it again, so whoever
            ' changes the id must also set PaymentTypeName to keep the two matched.
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("PaymentTypeName"))
            ' NeedsPaymentTypeID depends on PaymentTypeID, so a change to the id can flip it.
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("NeedsPaymentTypeID"))
        End Set
    End Property

    Public Property PaymentTypeName As String
        Get
            Return mstr_PaymentTypeName
        End Get
        Set(value As String)
            mstr_PaymentTypeName = value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("PaymentTypeName"))
        End Set
    End Property

    Public Property ZeroProfileIDOK As Boolean
        Get
            ' ZeroProfileIDOK is separate from NeedsProfileID, which looks only at ProfileID.
            Return mbol_ZeroProfileIDOK
        End Get
        Set(value As Boolean)
            mbol_ZeroProfileIDOK = value
            MyBase.OnPropertyChanged(New PropertyChangedEventArgs("ZeroProfileIDOK"))
        End Set
    End Property

    Public ReadOnly Property NeedsPaymentTypeID As Boolean
        Get
            ' And evaluates both sides, which does no harm here because both are plain reads. With
            ' a non-empty card number and PaymentTypeID 0 the result is True; the same card with
            ' PaymentTypeID 3 gives False; an empty card number gives False whatever the id. In
            ' VB, Nothing compares equal to "", so a Nothing card number also gives False.
            If Me.CC_CardNumber <> "" And Me.PaymentTypeID = 0 Then Return True Else Return False
        End Get
    End Property

    Public ReadOnly Property FullName As String
        Get
            ' If OrgInd is True, OrgName is returned alone, even when it is empty.
            If OrgInd = True Then
                Return OrgName
            Else
                ' FName and LName are joined with one space: "A" and "B" give "A B". An empty
                ' LName leaves a trailing space ("A "), and two empty names give " ". Prefix and
                ' Suffix are not included.
                Return FName & " " & LName
            End If
        End Get
    End Property

    Public ReadOnly Property NeedsProfileID As Boolean
        Get
            ' Only positive ids count as present. The default 0 and any negative value both give
            ' True.
            If Me.ProfileID > 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property HasOnlinePayment As Boolean
        Get
            ' Any non-empty value, including whitespace only, counts as an online payment. A
            ' Nothing value compares equal to "" under VB string rules and gives False.
            If Me.CC_CardNumber <> "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
End Class
