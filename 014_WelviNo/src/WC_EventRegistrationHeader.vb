''' <summary>
''' Holds one event registration header as a flat set of private fields, each exposed through a
''' property marked WC_DataStructure(True). The getter returns the field as stored. The setter
''' stores the value and then calls OnPropertyChanged, inherited from WC_DataStructureBase, with the
''' property's name. The only shared state is the private fields. No member reads another, so
''' properties can be set in any order. A new instance starts with empty strings, zero integers,
''' False flags, and dates set to the day it was built.
''' </summary>
Public Class WC_EventRegistrationHeader
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' The integer fields start at 0 and stay 0 until their setters run. No setter rejects zero or
    ''' negative values, so any Integer is stored as given.
    ''' </summary>
    Private mint_RegistrationHeaderId As Integer = 0
    Private mint_EventID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_OrgProfileID As Integer = 0
    ''' <summary>
    ''' The string fields start as "" rather than Nothing, so every string getter on a fresh
    ''' instance returns empty text. A setter given Nothing stores Nothing, because no setter
    ''' substitutes a default.
    ''' </summary>
    Private mstr_OrgName As String = ""
    Private mint_CommunicateWithProfileID As Integer = 0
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
    ''' Date.Today is read once, when the instance is constructed. DateCreated, DateChanged and
    ''' SignUpDate therefore default to midnight of that local day, with no time part, and are never
    ''' refreshed afterwards.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mstr_ReminderType As String = ""
    Private mstr_Prefix As String = ""
    Private mstr_Suffix As String = ""
    Private mstr_Title As String = ""
    Private mstr_RefNo As String = ""
    Private mdte_SignUpDate As Date = Date.Today
    ''' <summary>
    ''' The Boolean flags start False. Reviewed, Comp, DoNotInvoice and ForceMemberPricing are set
    ''' only through their own setters.
    ''' </summary>
    Private mbol_Reviewed As Boolean = False
    ''' <summary>
    ''' PaymentOption and PaymentTypeId are plain integers with no range or pairing check, so any
    ''' combination of the two can be stored.
    ''' </summary>
    Private mint_PaymentOption As Integer = 0
    Private mint_PaymentTypeId As Integer = 0
    Private mstr_CheckNum As String = ""
    Private mbol_Comp As Boolean = False
    Private mbol_DoNotInvoice As Boolean = False
    Private mstr_CCTranID As String = ""
    Private mstr_Country As String = ""
    Private mbol_ForceMemberPricing As Boolean = False

    ''' <summary>
    ''' Every property in the class repeats this attribute with the argument True and the same
    ''' getter and setter shape. A new property should copy both to match the existing ones.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property RegistrationHeaderId() As Integer
        Get
            Return mint_RegistrationHeaderId
        End Get
        Set(ByVal value As Integer)
            mint_RegistrationHeaderId = value
            ' The value is stored before OnPropertyChanged is called, so code reacting to the call
            ' reads the new value through the getter. The call happens on every assignment, even
            ' one that repeats the current value, because nothing compares old and new. The name
            ' is a string literal the compiler does not check, so renaming the property means
            ' changing this text too.
            OnPropertyChanged("RegistrationHeaderId")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal value As Integer)
            mint_EventID = value
            ' For example, assigning 5 to EventID twice stores 5 both times and calls
            ' OnPropertyChanged("EventID") twice.
            OnPropertyChanged("EventID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
            OnPropertyChanged("ProfileID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property OrgProfileID() As Integer
        Get
            Return mint_OrgProfileID
        End Get
        Set(ByVal value As Integer)
            mint_OrgProfileID = value
            OnPropertyChanged("OrgProfileID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(ByVal value As String)
            mstr_OrgName = value
            OnPropertyChanged("OrgName")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CommunicateWithProfileID() As Integer
        Get
            Return mint_CommunicateWithProfileID
        End Get
        Set(ByVal value As Integer)
            ' CommunicateWithProfileID is kept apart from ProfileID and OrgProfileID. No setter
            ' copies one into another or checks that they agree.
            mint_CommunicateWithProfileID = value
            OnPropertyChanged("CommunicateWithProfileID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FName() As String
        Get
            Return mstr_FName
        End Get
        Set(value As String)
            ' The name, phone and address setters keep text exactly as given. No trimming, casing
            ' or length limit is applied in this class.
            mstr_FName = value
            OnPropertyChanged("FName")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property LName() As String
        Get
            Return mstr_LName
        End Get
        Set(value As String)
            mstr_LName = value
            OnPropertyChanged("LName")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(value As String)
            mstr_Phone = value
            OnPropertyChanged("Phone")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Ext() As String
        Get
            Return mstr_Ext
        End Get
        Set(value As String)
            mstr_Ext = value
            OnPropertyChanged("Ext")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(value As String)
            mstr_Email = value
            OnPropertyChanged("Email")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(value As String)
            mstr_Address1 = value
            OnPropertyChanged("Address1")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(value As String)
            mstr_Address2 = value
            OnPropertyChanged("Address2")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(value As String)
            mstr_City = value
            OnPropertyChanged("City")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(value As String)
            mstr_State = value
            OnPropertyChanged("State")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(value As String)
            ' Zip and ZipExt are held as two separate strings, and nothing in this class joins
            ' them or checks their format.
            mstr_Zip = value
            OnPropertyChanged("Zip")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(value As String)
            mstr_ZipExt = value
            OnPropertyChanged("ZipExt")
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property Comments() As String
        Get
            Return mstr_Comments
        End Get
        Set(value As String)
            mstr_Comments = value
            OnPropertyChanged("Comments")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            ' DateCreated and DateChanged change only through their own setters. Setting any other
            ' property leaves DateChanged as it was.
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ReminderType() As String
        Get
            Return mstr_ReminderType
        End Get
        Set(value As String)
            mstr_ReminderType = value
            OnPropertyChanged("ReminderType")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Prefix() As String
        Get
            Return mstr_Prefix
        End Get
        Set(value As String)
            mstr_Prefix = value
            OnPropertyChanged("Prefix")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Suffix() As String
        Get
            Return mstr_Suffix
        End Get
        Set(value As String)
            mstr_Suffix = value
            OnPropertyChanged("Suffix")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property RefNo() As String
        Get
            Return mstr_RefNo
        End Get
        Set(value As String)
            mstr_RefNo = value
            OnPropertyChanged("RefNo")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SignUpDate() As Date
        Get
            Return mdte_SignUpDate
        End Get
        Set(value As Date)
            ' SignUpDate keeps its construction-day default until assigned. An unset value cannot
            ' be told apart from a real sign-up on that same day.
            mdte_SignUpDate = value
            OnPropertyChanged("SignUpDate")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Reviewed() As Boolean
        Get
            Return mbol_Reviewed
        End Get
        Set(value As Boolean)
            mbol_Reviewed = value
            OnPropertyChanged("Reviewed")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentOption() As Integer
        Get
            Return mint_PaymentOption
        End Get
        Set(value As Integer)
            ' Setting PaymentOption to -1 stores -1 and raises the notification like any other
            ' value. Nothing here ties it to PaymentTypeId or CheckNum.
            mint_PaymentOption = value
            OnPropertyChanged("PaymentOption")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentTypeId() As Integer
        Get
            Return mint_PaymentTypeId
        End Get
        Set(value As Integer)
            mint_PaymentTypeId = value
            OnPropertyChanged("PaymentTypeId")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CheckNum() As String
        Get
            Return mstr_CheckNum
        End Get
        Set(value As String)
            ' CheckNum is stored whatever the payment fields hold. A check number can sit beside
            ' any PaymentTypeId, including 0.
            mstr_CheckNum = value
            OnPropertyChanged("CheckNum")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Comp() As Boolean
        Get
            Return mbol_Comp
        End Get
        Set(value As Boolean)
            ' Comp, DoNotInvoice and ForceMemberPricing are independent flags. Setting one to True
            ' changes neither the others nor any payment field.
            mbol_Comp = value
            OnPropertyChanged("Comp")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DoNotInvoice() As Boolean
        Get
            Return mbol_DoNotInvoice
        End Get
        Set(value As Boolean)
            mbol_DoNotInvoice = value
            OnPropertyChanged("DoNotInvoice")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CCTranID() As String
        Get
            Return mstr_CCTranID
        End Get
        Set(value As String)
            ' CCTranID is plain text kept as given, with no format check, and empty until
            ' assigned.
            mstr_CCTranID = value
            OnPropertyChanged("CCTranID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(value As String)
            mstr_Country = value
            OnPropertyChanged("Country")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ForceMemberPricing() As Boolean
        Get
            Return mbol_ForceMemberPricing
        End Get
        Set(value As Boolean)
            ' The final setter follows the same store-then-notify order, passing
            ' "ForceMemberPricing" as the name.
            mbol_ForceMemberPricing = value
            OnPropertyChanged("ForceMemberPricing")
        End Set
    End Property

End Class
