' Holds event sign-up records as property bags. WC_EventSignUp carries one registrant's contact,
' organization, payment and card details, plus the related event, price, attendee list and
' custom-field responses. WC_EventSignUpNotification carries a smaller name-and-email record tied
' to an event. Both derive from WC_DataStructureBase, and most scalar properties are tagged
' WC_DataStructure(True). In the sign-up class, most setters report the change through the base's
' OnPropertyChanged using the property's own name. A few members compute their value on each read
' instead of storing it: the payment-option label, the has/has-no list flags and the display name.
Imports System.ComponentModel

''' <summary>
''' One registration record. Each stored property is a private field plus a getter/setter pair.
''' Setters assign without validating the incoming value or comparing it to the old one, so a
''' notification is raised even when the same value is written again.
''' </summary>
Public Class WC_EventSignUp
	Inherits WC_DataStructureBase

#Region " Course Review Constructor "

       ''' <summary>
       ''' Empty constructor, so every default comes from the field initializers: IDs start at zero,
       ''' strings empty, flags False, today's date in the three date fields, and new empty related
       ''' objects and lists.
       ''' </summary>
       Public Sub New()

       End Sub

#End Region

#Region " Course Review Enums "

	''' <summary>
	''' Values are implicit: None is 0, SignUp 1, Attendee 2, Both 3. No field in this class holds
	''' this type, so any stored number depends on this declaration order staying unchanged.
	''' </summary>
	Public Enum SignUpFieldAssignedTo
		None
		SignUp
		Attendee
		Both
	End Enum

#End Region

#Region " Course Review Private Members "
       ''' <summary>
       ''' Holds 0 until a value is assigned through EventSignUpID.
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
	''' DateTime.Today is evaluated when each instance is created, so the default is midnight of the
	''' creation day, not a fixed date. An object built just before midnight and used after it
	''' carries the earlier day.
	''' </summary>
	Private mdte_DateCreated As DateTime = DateTime.Today
	Private mdte_DateChanged As DateTime = DateTime.Today

	Private mstr_ReminderType As String = ""

	Private mstr_Prefix As String = ""
	Private mstr_Suffix As String = ""

	''' <summary>
	''' Attendees is a plain count kept apart from mlst_AttendeesForSignUp. Nothing here keeps the
	''' two in step, so a count of 3 can sit beside an empty list.
	''' </summary>
	Private mint_Attendees As Int32 = 0
	Private mint_OrgProfileID As Int32 = 0
	''' <summary>
	''' Paid and Attended are independent flags; nothing in this class ties Paid to Amount or to
	''' PaymentOption.
	''' </summary>
	Private mbol_Paid As Boolean = False
	Private mbol_Attended As Boolean = False

	''' <summary>
	''' Comp and DoNotInvoice are likewise independent of each other and of the payment fields here.
	''' </summary>
	Private mbol_Comp As Boolean = False
	Private mbol_DoNotInvoice As Boolean = False

	''' <summary>
	''' Amount and Quantity are Double, so money values carry binary floating-point rounding; for
	''' example, 0.1 plus 0.2 is not exactly 0.3.
	''' </summary>
	Private mint_EventPriceID As Int32 = 0
	Private mdbl_Amount As Double = 0
	Private mdbl_Quantity As Double = 0

	''' <summary>
	''' OrgInd is stored separately from OrgName. DisplayName looks only at OrgName, so OrgInd True
	''' with a blank OrgName still shows the person's name.
	''' </summary>
	Private mbol_OrgInd As Boolean = False
	Private mstr_OrgName As String = ""
	Private mstr_Title As String = ""

	''' <summary>
	''' Card details are plain strings and integers with no format or range checks in this class;
	''' the expiry month and year start at 0 until set.
	''' </summary>
	Private mstr_CC_NameOnCard As String = ""
	Private mstr_CC_BillingAddress As String = ""
	Private mstr_CC_City As String = ""
	Private mstr_CC_State As String = ""
	Private mstr_CC_Zip As String = ""
	Private mstr_CC_CardNumber As String = ""
	Private mstr_CC_SecurityCode As String = ""
	Private mint_CC_MonthExpire As Int32 = 0
	Private mint_CC_YearExpire As Int32 = 0
	Private mstr_CC_TypeOfCard As String = ""

	''' <summary>
	''' PaymentOption is what PaymentOptionAsString reads and compares against the
	''' EventSignUpPaymentMethodEnum values.
	''' </summary>
	Private mint_PaymentOption As Int32 = 0
	Private mint_PaymentTypeID As Int32 = 0
	Private mstr_CheckNum As String = ""
	Private mstr_RefNo As String = ""

	''' <summary>
	''' SignUpDate also defaults to the creation day, independently of DateCreated and DateChanged,
	''' so the three dates match only until one of them is set.
	''' </summary>
	Private mdte_SignUpDate As DateTime = DateTime.Today

	Private mint_SurveyResponseID As Int32 = 0
	Private mint_CommunicateWithProfileID As Int32 = 0

	Private mbol_Reviewed As Boolean = False

	Private mint_RegistrationHeaderID As Int32 = 0
	Private mstr_Country As String = ""

	''' <summary>
	''' The related event and price start as new empty objects, so reading Event or EventPrice on a
	''' fresh instance returns an object rather than Nothing.
	''' </summary>
	Private mobj_Event As New WC_Event
	Private mobj_EventPrice As New WC_EventPrice
	Private mint_InvoiceNum As Int32 = 0
	''' <summary>
	''' Both lists start empty rather than Nothing, so the Has... flags read False on a new
	''' instance.
	''' </summary>
	Private mlst_AttendeesForSignUp As New List(Of WC_EventAttendee)
	Private mlst_CustomRegFieldResponses As New List(Of WC_EventCustomRegFieldResponse)
	''' <summary>
	''' Defaults to False; its property setter raises no notification.
	''' </summary>
	Private mbol_DoNotSendConfirmationEmail As Boolean = False

	''' <summary>
	''' No initializer, so the language defaults apply: 0 here and False for the flag below.
	''' </summary>
	Private mint_SelectiveProfileAssignmentProfileID As Int32
	Private mbol_WaivePaymentMethodFee As Boolean

#End Region

#Region " Course Review Properties "

       ''' <summary>
       ''' The PropertyChangedEventArgs name is a string literal, here and in every setter below.
       ''' Renaming a property therefore means editing its string too, or the notification names a
       ''' member that no longer exists.
       ''' </summary>
       <WC_DataStructure(True)>
       Public Property EventSignUpID() As Int32
           Get
               Return mint_EventSignUpID
           End Get
           Set(ByVal Value As Int32)
               mint_EventSignUpID = Value
               OnPropertyChanged(New PropertyChangedEventArgs("EventSignUpID"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property EventID() As Int32
           Get
               Return mint_EventID
           End Get
           Set(ByVal Value As Int32)
               mint_EventID = Value
               OnPropertyChanged(New PropertyChangedEventArgs("EventID"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property ProfileID() As Int32
           Get
               Return mint_ProfileID
           End Get
           Set(ByVal Value As Int32)
               mint_ProfileID = Value
               OnPropertyChanged(New PropertyChangedEventArgs("ProfileID"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property FName() As String
           Get
               Return mstr_FName
           End Get
           Set(ByVal Value As String)
               mstr_FName = Value
               OnPropertyChanged(New PropertyChangedEventArgs("FName"))
           End Set
       End Property

	<WC_DataStructure(True)> _
	Public Property LName() As String
		Get
			Return mstr_LName
		End Get
		Set(ByVal Value As String)
			mstr_LName = Value
			OnPropertyChanged(New PropertyChangedEventArgs("LName"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Phone() As String
		Get
			Return mstr_Phone
		End Get
		Set(ByVal Value As String)
			mstr_Phone = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Phone"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Ext() As String
		Get
			Return mstr_Ext
		End Get
		Set(ByVal Value As String)
			mstr_Ext = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Ext"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Email() As String
		Get
			Return mstr_Email
		End Get
		Set(ByVal Value As String)
			mstr_Email = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Email"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Address1() As String
		Get
			Return mstr_Address1
		End Get
		Set(ByVal Value As String)
			mstr_Address1 = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Address1"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Address2() As String
		Get
			Return mstr_Address2
		End Get
		Set(ByVal Value As String)
			mstr_Address2 = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Address2"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property City() As String
		Get
			Return mstr_City
		End Get
		Set(ByVal Value As String)
			mstr_City = Value
			OnPropertyChanged(New PropertyChangedEventArgs("City"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property State() As String
		Get
			Return mstr_State
		End Get
		Set(ByVal Value As String)
			mstr_State = Value
			OnPropertyChanged(New PropertyChangedEventArgs("State"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Zip() As String
		Get
			Return mstr_Zip
		End Get
		Set(ByVal Value As String)
			mstr_Zip = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Zip"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property ZipExt() As String
		Get
			Return mstr_ZipExt
		End Get
		Set(ByVal Value As String)
			mstr_ZipExt = Value
			OnPropertyChanged(New PropertyChangedEventArgs("ZipExt"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Comments() As String
		Get
			Return mstr_Comments
		End Get
		Set(ByVal Value As String)
			mstr_Comments = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Comments"))
		End Set
	End Property

	''' <summary>
	''' DateCreated and DateChanged have independent setters; writing one never updates the other.
	''' </summary>
	<WC_DataStructure(True)> _
	Public Property DateCreated() As DateTime
		Get
			Return mdte_DateCreated
		End Get
		Set(ByVal Value As DateTime)
			mdte_DateCreated = Value
			OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property DateChanged() As DateTime
		Get
			Return mdte_DateChanged
		End Get
		Set(ByVal Value As DateTime)
			mdte_DateChanged = Value
			OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property ReminderType() As String
		Get
			Return mstr_ReminderType
		End Get
		Set(ByVal Value As String)
			mstr_ReminderType = Value
			OnPropertyChanged(New PropertyChangedEventArgs("ReminderType"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Prefix() As String
		Get
			Return mstr_Prefix
		End Get
		Set(ByVal Value As String)
			mstr_Prefix = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Prefix"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Suffix() As String
		Get
			Return mstr_Suffix
		End Get
		Set(ByVal Value As String)
			mstr_Suffix = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Suffix"))
		End Set
	End Property

	''' <summary>
	''' This setter updates only the count. It does not touch AttendeesForSignUp or announce the
	''' Has... flags.
	''' </summary>
	<WC_DataStructure(True)> _
	Public Property Attendees() As Int32
		Get
			Return mint_Attendees
		End Get
		Set(ByVal Value As Int32)
			mint_Attendees = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Attendees"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property OrgProfileID() As Int32
		Get
			Return mint_OrgProfileID
		End Get
		Set(ByVal Value As Int32)
			mint_OrgProfileID = Value
			OnPropertyChanged(New PropertyChangedEventArgs("OrgProfileID"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Paid() As Boolean
		Get
			Return mbol_Paid
		End Get
		Set(ByVal Value As Boolean)
			mbol_Paid = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Paid"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Attended() As Boolean
		Get
			Return mbol_Attended
		End Get
		Set(ByVal Value As Boolean)
			mbol_Attended = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Attended"))
		End Set
	End Property

	<WC_DataStructure(True)> _
	Public Property Comp() As Boolean
		Get
			Return mbol_Comp
		End Get
		Set(ByVal Value As Boolean)
			mbol_Comp = Value
			OnPropertyChanged(New PropertyChangedEventArgs("Comp"))
		End Set
	End Property

	<WC_DataStructure(True)>
	Public Property DoNotInvoice() As Boolean
		Get
			Return mbol_DoNotInvoice
		End Get
		Set(ByVal Value As Boolean)
			mbol_DoNotInvoice = Value
			OnPropertyChanged(New PropertyChangedEventArgs("DoNotInvoice"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property EventPriceID() As Int32
           Get
               Return mint_EventPriceID
           End Get
           Set(ByVal Value As Int32)
               mint_EventPriceID = Value
               OnPropertyChanged(New PropertyChangedEventArgs("EventPriceID"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property Amount() As Double
           Get
               Return mdbl_Amount
           End Get
           Set(ByVal Value As Double)
               mdbl_Amount = Value
               OnPropertyChanged(New PropertyChangedEventArgs("Amount"))
           End Set
       End Property

       ''' <summary>
       ''' Quantity accepts fractional values, and no check is made against Attendees or Amount.
       ''' </summary>
       <WC_DataStructure(True)>
       Public Property Quantity() As Double
           Get
               Return mdbl_Quantity
           End Get
           Set(ByVal Value As Double)
               mdbl_Quantity = Value
               OnPropertyChanged(New PropertyChangedEventArgs("Quantity"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property OrgInd() As Boolean
           Get
               Return mbol_OrgInd
           End Get
           Set(ByVal Value As Boolean)
               mbol_OrgInd = Value
               OnPropertyChanged(New PropertyChangedEventArgs("OrgInd"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property OrgName() As String
           Get
               Return mstr_OrgName
           End Get
           Set(ByVal Value As String)
               mstr_OrgName = Value
               OnPropertyChanged(New PropertyChangedEventArgs("OrgName"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property Title() As String
           Get
               Return mstr_Title
           End Get
           Set(ByVal Value As String)
               mstr_Title = Value
               OnPropertyChanged(New PropertyChangedEventArgs("Title"))
           End Set
       End Property

       ''' <summary>
       ''' Each card setter raises a notification carrying its field name, the same way the contact
       ''' fields do.
       ''' </summary>
       <WC_DataStructure(True)>
       Public Property CC_NameOnCard() As String
           Get
               Return mstr_CC_NameOnCard
           End Get
           Set(ByVal Value As String)
               mstr_CC_NameOnCard = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_NameOnCard"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_BillingAddress() As String
           Get
               Return mstr_CC_BillingAddress
           End Get
           Set(ByVal Value As String)
               mstr_CC_BillingAddress = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_BillingAddress"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_City() As String
           Get
               Return mstr_CC_City
           End Get
           Set(ByVal Value As String)
               mstr_CC_City = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_City"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_State() As String
           Get
               Return mstr_CC_State
           End Get
           Set(ByVal Value As String)
               mstr_CC_State = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_State"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_Zip() As String
           Get
               Return mstr_CC_Zip
           End Get
           Set(ByVal Value As String)
               mstr_CC_Zip = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_Zip"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_CardNumber() As String
           Get
               Return mstr_CC_CardNumber
           End Get
           Set(ByVal Value As String)
               mstr_CC_CardNumber = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_CardNumber"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_SecurityCode() As String
           Get
               Return mstr_CC_SecurityCode
           End Get
           Set(ByVal Value As String)
               mstr_CC_SecurityCode = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_SecurityCode"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_MonthExpire() As Int32
           Get
               Return mint_CC_MonthExpire
           End Get
           Set(ByVal Value As Int32)
               mint_CC_MonthExpire = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_MonthExpire"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_YearExpire() As Int32
           Get
               Return mint_CC_YearExpire
           End Get
           Set(ByVal Value As Int32)
               mint_CC_YearExpire = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_YearExpire"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CC_TypeOfCard() As String
           Get
               Return mstr_CC_TypeOfCard
           End Get
           Set(ByVal Value As String)
               mstr_CC_TypeOfCard = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CC_TypeOfCard"))
           End Set
       End Property

       ''' <summary>
       ''' Setting PaymentOption does not announce PaymentOptionAsString, so a listener sees the new
       ''' label only when it reads it again.
       ''' </summary>
       <WC_DataStructure(True)>
       Public Property PaymentOption() As Int32
           Get
               Return mint_PaymentOption
           End Get
           Set(ByVal Value As Int32)
               mint_PaymentOption = Value
               OnPropertyChanged(New PropertyChangedEventArgs("PaymentOption"))
           End Set
       End Property

       ''' <summary>
       ''' In effect read-only: the getter derives a label from PaymentOption via
       ''' EventSignUpPaymentMethodEnum, and the setter discards its value. For example,
       ''' PaymentOption 3 returns "Credit Card". This property has no WC_DataStructure tag and
       ''' raises no notification of its own.
       ''' </summary>
       Public Property PaymentOptionAsString() As String
           Get
               Select Case PaymentOption
                   Case EventSignUpPaymentMethodEnum.Bill_Me_Later
                       Return "Bill Later"

                   Case EventSignUpPaymentMethodEnum.Pay_At_Door
                       Return "Pay At Door"

                   Case EventSignUpPaymentMethodEnum.Pay_With_Credit_Card
                       Return "Credit Card"

                   Case EventSignUpPaymentMethodEnum.Pay_With_Purchase_Order
                       Return "Purchase Order"

                   ' Covers Undefined (0) and any unmapped integer such as 7, since PaymentOption
                   ' is an Int32 with no range check; both give an empty string.
                   Case Else
                       Return ""

               End Select
           End Get

           Set(value As String)
               'nothing to set, just read only
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property PaymentTypeID() As Int32
           Get
               Return mint_PaymentTypeID
           End Get
           Set(ByVal Value As Int32)
               mint_PaymentTypeID = Value
               OnPropertyChanged(New PropertyChangedEventArgs("PaymentTypeID"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CheckNum() As String
           Get
               Return mstr_CheckNum
           End Get
           Set(ByVal Value As String)
               mstr_CheckNum = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CheckNum"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property RefNo() As String
           Get
               Return mstr_RefNo
           End Get
           Set(ByVal Value As String)
               mstr_RefNo = Value
               OnPropertyChanged(New PropertyChangedEventArgs("RefNo"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property SignUpDate() As DateTime
           Get
               Return mdte_SignUpDate
           End Get
           Set(ByVal Value As DateTime)
               mdte_SignUpDate = Value
               OnPropertyChanged(New PropertyChangedEventArgs("SignUpDate"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property SurveyResponseID() As Int32
           Get
               Return mint_SurveyResponseID
           End Get
           Set(ByVal Value As Int32)
               mint_SurveyResponseID = Value
               OnPropertyChanged(New PropertyChangedEventArgs("SurveyResponseID"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property CommunicateWithProfileID() As Int32
           Get
               Return mint_CommunicateWithProfileID
           End Get
           Set(ByVal Value As Int32)
               mint_CommunicateWithProfileID = Value
               OnPropertyChanged(New PropertyChangedEventArgs("CommunicateWithProfileID"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property Reviewed() As Boolean
           Get
               Return mbol_Reviewed
           End Get
           Set(ByVal Value As Boolean)
               mbol_Reviewed = Value
               OnPropertyChanged(New PropertyChangedEventArgs("Reviewed"))
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property RegistrationHeaderID() As Int32
           Get
               Return mint_RegistrationHeaderID
           End Get
           Set(ByVal Value As Int32)
               mint_RegistrationHeaderID = Value
               OnPropertyChanged(New PropertyChangedEventArgs("RegistrationHeaderID"))
           End Set
       End Property

	<WC_DataStructure(True)> _
	Public Property Country() As String
		Get
			Return mstr_Country
		End Get
		Set(ByVal Value As String)
               mstr_Country = Value
               OnPropertyChanged(New PropertyChangedEventArgs("Country"))
           End Set
       End Property

       ''' <summary>
       ''' Event and EventPrice setters raise no notification and accept Nothing. After that, reads
       ''' return Nothing instead of the default empty object.
       ''' </summary>
       Public Property [Event]() As WC_Event
           Get
               Return mobj_Event
           End Get
           Set(ByVal Value As WC_Event)
               mobj_Event = Value
           End Set
       End Property

       Public Property EventPrice() As WC_EventPrice
           Get
               Return mobj_EventPrice
           End Get
           Set(ByVal Value As WC_EventPrice)
               mobj_EventPrice = Value
           End Set
       End Property

       ''' <summary>
       ''' InvoiceNum notifies like the tagged properties but carries no WC_DataStructure attribute.
       ''' </summary>
       Public Property InvoiceNum() As Int32
           Get
               Return mint_InvoiceNum
           End Get
           Set(ByVal Value As Int32)
               mint_InvoiceNum = Value
               OnPropertyChanged(New PropertyChangedEventArgs("InvoiceNum"))
           End Set
       End Property

       ''' <summary>
       ''' Replacing the list announces the list and both derived flags, because
       ''' HasAttendeesForSignUp and HasNoAttendeesForSignUp are computed from it. Adding or
       ''' removing items on the returned list changes those flags without any notification.
       ''' </summary>
       Public Property AttendeesForSignUp() As List(Of WC_EventAttendee)
           Get
               Return mlst_AttendeesForSignUp
           End Get
           Set(ByVal Value As List(Of WC_EventAttendee))
               mlst_AttendeesForSignUp = Value
               OnPropertyChanged("AttendeesForSignUp")
               OnPropertyChanged("HasAttendeesForSignUp")
               OnPropertyChanged("HasNoAttendeesForSignUp")
           End Set
       End Property

       ''' <summary>
       ''' Returns False both when the list is Nothing and when it is empty, so callers need no null
       ''' check of their own. A list of 2 attendees gives True.
       ''' </summary>
       Public ReadOnly Property HasAttendeesForSignUp() As Boolean
           Get
               If AttendeesForSignUp IsNot Nothing Then
                   If AttendeesForSignUp.Count > 0 Then
                       Return True
                   Else
                       Return False
                   End If
               Else
                   Return False
               End If
           End Get

       End Property

       ''' <summary>
       ''' Plain negation, so a Nothing list reads True here.
       ''' </summary>
       Public ReadOnly Property HasNoAttendeesForSignUp() As Boolean
           Get
               Return Not HasAttendeesForSignUp
           End Get
       End Property

       ''' <summary>
       ''' Same replace-and-notify pattern as AttendeesForSignUp. Mutating the returned list in
       ''' place likewise raises nothing.
       ''' </summary>
       Public Property CustomRegFieldResponses() As List(Of WC_EventCustomRegFieldResponse)
           Get
               Return mlst_CustomRegFieldResponses
           End Get
           Set(ByVal Value As List(Of WC_EventCustomRegFieldResponse))
               mlst_CustomRegFieldResponses = Value
               OnPropertyChanged("CustomRegFieldResponses")
               OnPropertyChanged("HasCustomRegFieldResponses")
               OnPropertyChanged("HasNoCustomRegFieldResponses")
           End Set
       End Property

       ''' <summary>
       ''' Same null-or-empty rule: Nothing or zero responses give False, and one or more give True.
       ''' </summary>
       Public ReadOnly Property HasCustomRegFieldResponses() As Boolean
           Get
               If CustomRegFieldResponses IsNot Nothing Then
                   If CustomRegFieldResponses.Count > 0 Then
                       Return True
                   Else
                       Return False
                   End If
               Else
                   Return False
               End If
           End Get

       End Property

       Public ReadOnly Property HasNoCustomRegFieldResponses() As Boolean
           Get
               Return Not HasCustomRegFieldResponses
           End Get
       End Property

       ''' <summary>
       ''' Set without any notification, unlike most settable properties in this class.
       ''' </summary>
       Public Property DoNotSendConfirmationEmail() As Boolean
           Get
               Return mbol_DoNotSendConfirmationEmail
           End Get
           Set(ByVal value As Boolean)
               mbol_DoNotSendConfirmationEmail = value
           End Set
       End Property

       ''' <summary>
       ''' Returns the organization name when it has any non-blank character, otherwise the first
       ''' and last name joined by one space. The organization name is returned untrimmed. OrgName
       ''' of only spaces, with FName and LName both empty, returns a single space. A Nothing
       ''' OrgName makes the Trim call throw.
       ''' </summary>
       Public ReadOnly Property DisplayName() As String
           Get
               If OrgName.Trim <> "" Then
                   Return OrgName
               Else
                   Return FName & " " & LName
               End If
           End Get
       End Property

       ''' <summary>
       ''' Implicit values: PayAtDoor 0, PayInAdvance 1, PayLaterSendInvoice 2. These do not line up
       ''' with EventSignUpPaymentMethodEnum, where Pay_At_Door is 2, so a number from one enum
       ''' cannot be cast to the other.
       ''' </summary>
       Public Enum PaymentOptions
           PayAtDoor
           PayInAdvance
           PayLaterSendInvoice
       End Enum
       ''' <summary>
       ''' This property and WaivePaymentMethodFee store their values without notification or a
       ''' WC_DataStructure tag.
       ''' </summary>
       Public Property SelectiveProfileAssignmentProfileID() As Integer
           Get
               Return mint_SelectiveProfileAssignmentProfileID
           End Get
           Set(ByVal value As Integer)
               mint_SelectiveProfileAssignmentProfileID = value
           End Set
       End Property

       Public Property WaivePaymentMethodFee As Boolean
           Get
               Return mbol_WaivePaymentMethodFee
           End Get
           Set(value As Boolean)
               mbol_WaivePaymentMethodFee = value
           End Set
       End Property

#End Region

       ''' <summary>
       ''' The explicit numbers fix the mapping used by PaymentOptionAsString; changing them changes
       ''' which label a stored PaymentOption yields. Undefined, 0, matches the field's initial
       ''' value, so a new sign-up reads as an empty label.
       ''' </summary>
       Public Enum EventSignUpPaymentMethodEnum
           Undefined = 0
           Bill_Me_Later = 1
           Pay_At_Door = 2
           Pay_With_Credit_Card = 3
           Pay_With_Purchase_Order = 4
       End Enum
   End Class

   ''' <summary>
   ''' A smaller record with name, email and user number, linked to an event through EventID. Unlike
   ''' WC_EventSignUp, none of its setters call OnPropertyChanged, so changes here raise no
   ''' notification.
   ''' </summary>
   Public Class WC_EventSignUpNotification
       Inherits WC_DataStructureBase

#Region " Constructor "

       ''' <summary>
       ''' Empty; the defaults come from the field initializers below.
       ''' </summary>
       Public Sub New()

       End Sub

#End Region

#Region " Private Members "

       ''' <summary>
       ''' IDs start at 0 and strings at String.Empty.
       ''' </summary>
       Private mint_EventSignUpNotificationID As Int32 = 0
       Private mint_EventID As Int32 = 0
       Private mstr_FirstName As String = String.Empty
       Private mstr_LastName As String = String.Empty
       Private mstr_Email As String = String.Empty
       Private mint_UserNum As Int32 = 0
       ''' <summary>
       ''' Both dates default to the fixed constant 1899-12-30 rather than the creation day used in
       ''' WC_EventSignUp. That default is the same for every instance, regardless of when it is
       ''' created.
       ''' </summary>
       Private mdte_DateCreated As DateTime = New DateTime(1899, 12, 30)
       Private mdte_DateChanged As DateTime = New DateTime(1899, 12, 30)

#End Region

#Region " Properties "

       ''' <summary>
       ''' The brackets escape identifiers and change nothing here. Only Event in the sign-up class
       ''' needs them, since it is a keyword.
       ''' </summary>
       <WC_DataStructure(True)>
       Public Property [EventSignUpNotificationID]() As Int32
           Get
               Return mint_EventSignUpNotificationID
           End Get
           Set(value As Int32)
               mint_EventSignUpNotificationID = value
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property [EventID]() As Int32
           Get
               Return mint_EventID
           End Get
           Set(value As Int32)
               mint_EventID = value
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property [FirstName]() As String
           Get
               Return mstr_FirstName
           End Get
           Set(value As String)
               mstr_FirstName = value
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property [LastName]() As String
           Get
               Return mstr_LastName
           End Get
           Set(value As String)
               mstr_LastName = value
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property [Email]() As String
           Get
               Return mstr_Email
           End Get
           Set(value As String)
               mstr_Email = value
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property [UserNum]() As Int32
           Get
               Return mint_UserNum
           End Get
           Set(value As Int32)
               mint_UserNum = value
           End Set
       End Property

       ''' <summary>
       ''' Setting either date here does no validation and does not update the other date.
       ''' </summary>
       <WC_DataStructure(True)>
       Public Property [DateCreated]() As DateTime
           Get
               Return mdte_DateCreated
           End Get
           Set(value As DateTime)
               mdte_DateCreated = value
           End Set
       End Property

       <WC_DataStructure(True)>
       Public Property [DateChanged]() As DateTime
           Get
               Return mdte_DateChanged
           End Get
           Set(value As DateTime)
               mdte_DateChanged = value
           End Set
       End Property

#End Region

   End Class
