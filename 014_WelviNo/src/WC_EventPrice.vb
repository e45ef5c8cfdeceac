' Holds the in-memory shape of an event's price items and the records that hang off them. Each
' class is a property bag whose setters mostly raise change notifications through the base class's
' OnPropertyChanged. WC_EventPrice is the central record. It stores pricing, availability,
' restriction and payment flags, and owns lists of AffCode restriction entries, CE credit entries
' and custom registration fields. It derives display strings and summary flags from that data, and
' the credit rows in WC_EventPriceCreditType feed its credit total and credit text.
' WC_EventPriceAffCode, WC_EventFee, WC_EventPricePaymentMethod and WC_EventPromoCode are separate
' rows tied to a price or an event only by ID fields; nothing here loads or saves them.
Imports System.ComponentModel

''' <summary>
''' One priced item of an event. Most properties are plain stored values that notify on set. A few
''' getters build their result from other members, so changing an input such as UnitPrice,
''' MemberPrice, MembersOnly or CECreditTypes also changes NonMemberPrice, HasRestrictions,
''' HasCECredits or the Display properties that read it.
''' </summary>
Public Class WC_EventPrice
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Identity of this price row and of its event; both start at zero, so a fresh instance points
    ''' at no stored row until the setters assign IDs.
    ''' </summary>
    Private mint_EventPriceID As Integer = 0
    Private mint_EventID As Integer = 0
    ''' <summary>
    ''' Date fields here start at Date.Today as taken when the instance is constructed, so an object
    ''' built on one day and read on a later one keeps the earlier day until a setter overwrites it.
    ''' </summary>
    Private mdte_DateCreated As Date = Date.Today
    Private mdte_DateChanged As Date = Date.Today
    Private mint_ItemNum As Integer = 0
    ''' <summary>
    ''' Four separate amounts are stored. Only the NonMemberPrice getter combines them, choosing
    ''' between UnitPrice and its own field depending on how MemberPrice compares to UnitPrice.
    ''' </summary>
    Private mdbl_UnitPrice As Double = 0.0
    Private mdbl_MemberPrice As Double = 0.0
    Private mdbl_NonMemberPrice As Double = 0.0
    Private mdbl_BasePrice As Double = 0.0
    Private mdbl_FlatFee As Double = 0.0
    Private mstr_Descr As String = ""
    Private mint_AttendeesForItem As Integer = 0
    Private mbol_Taxable As Boolean = False
    Private mbol_IsPublic As Boolean = False
    Private mbol_IsSponsorShip As Boolean = False
    Private mint_MaxItemsAvail As Integer = 0
    Private mdte_InvoiceDateDue As Date = Date.Today
    Private mint_SurveyID As Integer = 0
    Private mint_AttachSurveyTo As Integer = 0
    Private mbol_MembersOnly As Boolean = False
    Private mbol_RestrictForAffiliations As Boolean = False
    Private mbol_Expires As Boolean = False
    Private mdte_StartDate As Date = Date.Today
    Private mdte_EndDate As Date = Date.Today
    Private mbol_ShowAsTeaserifRestricted As Boolean = False
    Private mstr_TeaserMessage As String = ""
    Private mstr_RestrictedMessage As String = ""
    Private mint_PaymentTypeID As Integer = 0
    ''' <summary>
    ''' StartTime and EndTime are held as free text despite the mdte_ prefix; nothing in this class
    ''' parses or validates them, so any format the caller assigns comes back unchanged.
    ''' </summary>
    Private mdte_StartTime As String = ""
    Private mdte_EndTime As String = ""

    Private mbol_AllowRelateProfileMemberPrice As Boolean = False

    ''' <summary>
    ''' Event name and dates are kept as copies on the price alongside mobj_Event; nothing in this
    ''' class keeps these copies in step with the WC_Event object, so whoever fills one must fill
    ''' the other.
    ''' </summary>
    Private mstr_EventName As String = ""
    Private mdte_EventStartDate As Date = Date.Today
    Private mdte_EventEndDate As Date = Date.Today

    ''' <summary>
    ''' Child lists start empty rather than Nothing, which lets the getters that read Count work on
    ''' a new instance; replacing a list with Nothing through a setter removes that guarantee.
    ''' </summary>
    Private mlst_AffCodeRestrictions As New List(Of WC_EventPriceAffCode)
    Private mlst_CECreditTypes As New List(Of WC_EventPriceCreditType)

    ''' <summary>
    ''' Cached summary flags. mbol_HasRestrictions and mbol_HasCECredits are raised by their own
    ''' getters when the underlying data calls for it, while mbol_HasMemberPricing changes only
    ''' through its setter.
    ''' </summary>
    Private mbol_HasRestrictions As Boolean = False
    Private mbol_HasCECredits As Boolean = False
    Private mbol_HasMemberPricing As Boolean = False

    Private mint_DisplayOrder As Integer = 0

    ''' <summary>
    ''' Availability figures are stored as given; SoldOut is not computed from ItemsRemaining,
    ''' SoldCount or MaxItemsAvail here, so the caller has to keep them consistent.
    ''' </summary>
    Private mbol_SoldOut As Boolean = False
    Private mdbl_ItemsRemaining As Double = 0.0
    Private mdbl_SoldCount As Double = 0.0

    Private mlst_CustomRegistrationFields As New List(Of WC_EventCustomRegField)

    Private mobj_Event As New WC_Event

    ''' <summary>
    ''' These payment flags have no initializer and so start as False, the Boolean default.
    ''' </summary>
    Private mbol_AcceptBillMeLaterPaymentMehtod As Boolean
    Private mbol_AcceptPayAtDoorPaymentMethod As Boolean
    Private mbol_AcceptCreditCardPaymentMethod As Boolean
    Private mbol_AcceptPurchaseOrderPaymentMethod As Boolean

    Private mbol_EnablePaymentMethodOverride As Boolean
    <WC_DataStructure(True)>
    Public Property EventPriceID() As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(value As Integer)
            mint_EventPriceID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventPriceID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(value As Integer)
            mint_EventID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(value As Integer)
            mint_ItemNum = value
            OnPropertyChanged(New PropertyChangedEventArgs("ItemNum"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property UnitPrice() As Double
        Get
            Return mdbl_UnitPrice
        End Get
        Set(value As Double)
            mdbl_UnitPrice = value
            OnPropertyChanged(New PropertyChangedEventArgs("UnitPrice"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property MemberPrice() As Double
        Get
            Return mdbl_MemberPrice
        End Get
        Set(value As Double)
            mdbl_MemberPrice = value
            ' Changing MemberPrice announces only MemberPrice, although the NonMemberPrice getter
            ' depends on it; a bound view picks up the new non-member figure only when it reads
            ' NonMemberPrice again.
            OnPropertyChanged("MemberPrice")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property NonMemberPrice() As Double
        Get
            ' When MemberPrice and UnitPrice differ, the stored non-member amount is ignored.
            ' Example: UnitPrice 100 and MemberPrice 80 return 100 whatever was assigned here.
            ' UnitPrice 100 and MemberPrice 100 return mdbl_NonMemberPrice. The test is exact
            ' Double equality, and the HasMemberPricing flag is not consulted.
            If MemberPrice <> UnitPrice Then '"Has Member Pricing"
                Return mdbl_UnitPrice
            Else
                Return mdbl_NonMemberPrice
            End If
        End Get
        Set(value As Double)
            ' The setter only stores the value; reading it back returns that value just when
            ' MemberPrice equals UnitPrice, as traced in the getter.
            mdbl_NonMemberPrice = value
            OnPropertyChanged("NonMemberPrice")
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property BasePrice() As Double
        Get
            Return mdbl_BasePrice
        End Get
        Set(value As Double)
            mdbl_BasePrice = value
            OnPropertyChanged(New PropertyChangedEventArgs("BasePrice"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property FlatFee() As Double
        Get
            Return mdbl_FlatFee
        End Get
        Set(value As Double)
            mdbl_FlatFee = value
            OnPropertyChanged(New PropertyChangedEventArgs("FlatFee"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged(New PropertyChangedEventArgs("Descr"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property AttendeesForItem() As Integer
        Get
            Return mint_AttendeesForItem
        End Get
        Set(value As Integer)
            mint_AttendeesForItem = value
            OnPropertyChanged(New PropertyChangedEventArgs("AttendeesForItem"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property Taxable() As Boolean
        Get
            Return mbol_Taxable
        End Get
        Set(value As Boolean)
            mbol_Taxable = value
            OnPropertyChanged(New PropertyChangedEventArgs("Taxable"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property IsPublic() As Boolean
        Get
            Return mbol_IsPublic
        End Get
        Set(value As Boolean)
            mbol_IsPublic = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsPublic"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property IsSponsorShip() As Boolean
        Get
            Return mbol_IsSponsorShip
        End Get
        Set(value As Boolean)
            mbol_IsSponsorShip = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsSponsorShip"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property MaxItemsAvail() As Integer
        Get
            Return mint_MaxItemsAvail
        End Get
        Set(value As Integer)
            mint_MaxItemsAvail = value
            OnPropertyChanged(New PropertyChangedEventArgs("MaxItemsAvail"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property InvoiceDateDue() As Date
        Get
            Return mdte_InvoiceDateDue
        End Get
        Set(value As Date)
            mdte_InvoiceDateDue = value
            OnPropertyChanged(New PropertyChangedEventArgs("InvoiceDateDue"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property SurveyID() As Integer
        Get
            Return mint_SurveyID
        End Get
        Set(value As Integer)
            mint_SurveyID = value
            OnPropertyChanged(New PropertyChangedEventArgs("SurveyID"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property AttachSurveyTo() As Integer
        Get
            Return mint_AttachSurveyTo
        End Get
        Set(value As Integer)
            mint_AttachSurveyTo = value
            OnPropertyChanged(New PropertyChangedEventArgs("AttachSurveyTo"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property MembersOnly() As Boolean
        Get
            Return mbol_MembersOnly
        End Get
        Set(value As Boolean)
            mbol_MembersOnly = value
            OnPropertyChanged(New PropertyChangedEventArgs("MembersOnly"))
            ' HasRestrictions is announced too because its getter reads MembersOnly, so bound
            ' views re-read the derived flag after this change.
            OnPropertyChanged(New PropertyChangedEventArgs("HasRestrictions"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property RestrictForAffiliations() As Boolean
        Get
            Return mbol_RestrictForAffiliations
        End Get
        Set(value As Boolean)
            mbol_RestrictForAffiliations = value
            OnPropertyChanged(New PropertyChangedEventArgs("RestrictForAffiliations"))
            ' Same reason as in MembersOnly: HasRestrictions reads this flag, so its change is
            ' announced alongside.
            OnPropertyChanged(New PropertyChangedEventArgs("HasRestrictions"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property Expires() As Boolean
        Get
            Return mbol_Expires
        End Get
        Set(value As Boolean)
            mbol_Expires = value
            OnPropertyChanged(New PropertyChangedEventArgs("Expires"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property StartDate() As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            mdte_StartDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("StartDate"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property EndDate() As Date
        Get
            Return mdte_EndDate
        End Get
        Set(value As Date)
            mdte_EndDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("EndDate"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property ShowAsTeaserifRestricted() As Boolean
        Get
            Return mbol_ShowAsTeaserifRestricted
        End Get
        Set(value As Boolean)
            mbol_ShowAsTeaserifRestricted = value
            OnPropertyChanged(New PropertyChangedEventArgs("ShowAsTeaserifRestricted"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property TeaserMessage() As String
        Get
            Return mstr_TeaserMessage
        End Get
        Set(value As String)
            mstr_TeaserMessage = value
            OnPropertyChanged(New PropertyChangedEventArgs("TeaserMessage"))
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property RestrictedMessage() As String
        Get
            Return mstr_RestrictedMessage
        End Get
        Set(value As String)
            mstr_RestrictedMessage = value
            OnPropertyChanged(New PropertyChangedEventArgs("RestrictedMessage"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(value As Integer)
            mint_PaymentTypeID = value
            OnPropertyChanged("PaymentTypeID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AllowRelateProfileMemberPrice() As Boolean
        Get
            Return mbol_AllowRelateProfileMemberPrice
        End Get
        Set(value As Boolean)
            mbol_AllowRelateProfileMemberPrice = value
            OnPropertyChanged("AllowRelateProfileMemberPrice")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property StartTime() As String
        Get
            Return mdte_StartTime
        End Get
        Set(value As String)
            mdte_StartTime = value
            OnPropertyChanged("StartTime")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EndTime() As String
        Get
            Return mdte_EndTime
        End Get
        Set(value As String)
            mdte_EndTime = value
            OnPropertyChanged("EndTime")
        End Set
    End Property


    Public Property EventName() As String
        Get
            Return mstr_EventName
        End Get
        Set(value As String)
            mstr_EventName = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventName"))
        End Set
    End Property


    Public Property EventStartDate() As Date
        Get
            Return mdte_EventStartDate
        End Get
        Set(value As Date)
            mdte_EventStartDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventStartDate"))
        End Set
    End Property

    Public Property EventEndDate() As Date
        Get
            Return mdte_EventEndDate
        End Get
        Set(value As Date)
            mdte_EventEndDate = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventEndDate"))
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the caller's list reference itself, so later edits the caller makes to that
    ''' list show up here; unlike CECreditTypes, no summary flag is recomputed.
    ''' </summary>
    Public Property AffCodeRestrictions() As List(Of WC_EventPriceAffCode)
        Get
            Return mlst_AffCodeRestrictions
        End Get
        Set(value As List(Of WC_EventPriceAffCode))
            mlst_AffCodeRestrictions = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffCodeRestrictions"))
        End Set
    End Property

    ''' <summary>
    ''' Assigning the list recomputes mbol_HasCECredits in both directions. Example: assigning an
    ''' empty list after a list of two entries resets the flag to False, which the HasCECredits
    ''' getter alone never does. The assigned list must not be Nothing, since its Count is read
    ''' right away.
    ''' </summary>
    Public Property CECreditTypes() As List(Of WC_EventPriceCreditType)
        Get
            Return mlst_CECreditTypes
        End Get
        Set(value As List(Of WC_EventPriceCreditType))
            mlst_CECreditTypes = value
            If mlst_CECreditTypes.Count > 0 Then
                mbol_HasCECredits = True
            Else
                mbol_HasCECredits = False
            End If
            OnPropertyChanged(New PropertyChangedEventArgs("CECreditTypes"))
            ' Both names are announced because HasCECredits now reflects the new list.
            OnPropertyChanged(New PropertyChangedEventArgs("HasCECredits"))
        End Set
    End Property
    ''' <summary>
    ''' This flag and the other payment-method properties down to EnablePaymentMethodOverride are
    ''' plain stored values whose setters raise no change notification, so bound listeners are not
    ''' told when they change.
    ''' </summary>
    Public Property AcceptBillMeLaterPaymentMethod() As Boolean
        Get
            Return mbol_AcceptBillMeLaterPaymentMehtod

        End Get
        Set(value As Boolean)
            mbol_AcceptBillMeLaterPaymentMehtod = value
        End Set
    End Property

    Public Property AcceptPayAtDoorPaymentMethod() As Boolean
        Get
            Return mbol_AcceptPayAtDoorPaymentMethod

        End Get
        Set(value As Boolean)
            mbol_AcceptPayAtDoorPaymentMethod = value
        End Set
    End Property

    Public Property AcceptCreditCardPaymentMethod() As Boolean
        Get
            Return mbol_AcceptCreditCardPaymentMethod
        End Get
        Set(value As Boolean)
            mbol_AcceptCreditCardPaymentMethod = value
        End Set
    End Property

    Public Property AcceptPurchaseOrderPaymentMethod() As Boolean
        Get
            Return mbol_AcceptPurchaseOrderPaymentMethod
        End Get
        Set(value As Boolean)
            mbol_AcceptPurchaseOrderPaymentMethod = value
        End Set
    End Property

    Public Property EnablePaymentMethodOverride() As Boolean
        Get
            Return mbol_EnablePaymentMethodOverride
        End Get
        Set(value As Boolean)
            mbol_EnablePaymentMethodOverride = value
        End Set
    End Property
    ''' <summary>
    ''' The getter can raise the cached flag but never lowers it. Example: set MembersOnly True,
    ''' read HasRestrictions (the field becomes True), then set MembersOnly False. The getter still
    ''' returns True until the setter assigns False. With both flags False, it returns whatever the
    ''' field last held. Because VB Or evaluates both sides, both properties are read on every call.
    ''' </summary>
    Public Property HasRestrictions() As Boolean
        Get

            If RestrictForAffiliations = True Or MembersOnly = True Then
                mbol_HasRestrictions = True
            End If


            Return mbol_HasRestrictions
        End Get
        Set(value As Boolean)
            mbol_HasRestrictions = value
            OnPropertyChanged(New PropertyChangedEventArgs("HasRestrictions"))
        End Set
    End Property

    ''' <summary>
    ''' Works the same way as HasRestrictions: a non-empty CECreditTypes raises the field, and an
    ''' empty list leaves an earlier True in place. Only the CECreditTypes or HasCECredits setters
    ''' lower it. Reading this property writes the field, and CECreditTypes must not be Nothing when
    ''' it runs.
    ''' </summary>
    Public Property HasCECredits() As Boolean
        Get
            If CECreditTypes.Count > 0 Then
                mbol_HasCECredits = True
            End If


            Return mbol_HasCECredits
        End Get
        Set(value As Boolean)
            mbol_HasCECredits = value
            OnPropertyChanged(New PropertyChangedEventArgs("HasCECredits"))
        End Set
    End Property

    ''' <summary>
    ''' Sums Credits across every entry when HasCECredits is True, otherwise returns 0. Example:
    ''' entries of 1.5 and 2 give 3.5. An empty list yields 0 whether or not the cached flag is
    ''' still set.
    ''' </summary>
    Public ReadOnly Property CEUTotalCredits() As Double
        Get
            Dim dblCreditTotal As Double = 0.0

            If HasCECredits = True Then
                For Each objCredit In CECreditTypes
                    dblCreditTotal = dblCreditTotal + objCredit.Credits
                Next
            End If

            Return dblCreditTotal
        End Get

    End Property

    ''' <summary>
    ''' Joins "credits type" pairs with a comma and space, with no separator before the first pair.
    ''' Example: entries (1.5, "TypeA") and (2, "TypeB") give "1.5 TypeA, 2 TypeB". A Double always
    ''' formats to non-empty text, so only the first entry takes the first branch. Credits.ToString
    ''' follows the current culture, so the decimal separator can vary.
    ''' </summary>
    Public ReadOnly Property CEUCreditsDisplay() As String
        Get
            Dim strReturn As String = ""

            If HasCECredits = True Then
                For Each objCredit In CECreditTypes
                    If strReturn.Trim = "" Then
                        strReturn = strReturn & objCredit.Credits.ToString & " " & objCredit.CECreditType
                    Else
                        strReturn = strReturn & ", " & objCredit.Credits.ToString & " " & objCredit.CECreditType
                    End If

                Next
            End If

            Return strReturn
        End Get

    End Property

    ''' <summary>
    ''' Set only from outside; it is not derived from MemberPrice or UnitPrice, so it can disagree
    ''' with the comparison the NonMemberPrice getter makes.
    ''' </summary>
    Public Property HasMemberPricing() As Boolean
        Get
            Return mbol_HasMemberPricing
        End Get
        Set(value As Boolean)
            mbol_HasMemberPricing = value
            OnPropertyChanged(New PropertyChangedEventArgs("HasMemberPricing"))
        End Set
    End Property

    ''' <summary>
    ''' Plain negation of the stored field, with no side effects.
    ''' </summary>
    Public ReadOnly Property HasNoMemberPricing() As Boolean
        Get
            Return Not mbol_HasMemberPricing
        End Get
    End Property

    ''' <summary>
    ''' The "c" pattern asks Format for the current culture's currency form. Example under US
    ''' English with the flag True, MemberPrice 80 and UnitPrice 100: "Member: $80.00 Non-Member:
    ''' $100.00". With the flag False it returns only "$100.00". The non-member part comes through
    ''' NonMemberPrice, so it follows that getter's rule.
    ''' </summary>
    Public ReadOnly Property PriceDisplay() As String
        Get
            If HasMemberPricing = True Then
                Return "Member: " & Format(MemberPrice, "c") & " Non-Member: " & Format(NonMemberPrice, "c")
            Else
                Return Format(NonMemberPrice, "c")
            End If
        End Get
    End Property


    ''' <summary>
    ''' Returns an empty string, not Nothing, when there is no member pricing, so callers can
    ''' concatenate or bind it without a null check.
    ''' </summary>
    Public ReadOnly Property MemberPriceDisplay() As String
        Get
            If HasMemberPricing = True Then
                Return "Member: " & Format(MemberPrice, "c")
            Else
                Return ""
            End If
        End Get
    End Property


    ''' <summary>
    ''' Adds the "Non-Member: " label only when a member figure is shown alongside; otherwise
    ''' returns the bare currency amount, matching the single-price form of PriceDisplay.
    ''' </summary>
    Public ReadOnly Property NonMemberPriceDisplay() As String
        Get
            If HasMemberPricing = True Then
                Return "Non-Member: " & Format(NonMemberPrice, "c")
            Else
                Return Format(NonMemberPrice, "c")
            End If
        End Get
    End Property


    ''' <summary>
    ''' Returns EndDate with an abbreviated month name, two-digit day and four-digit year. Both
    ''' branches of the year comparison use the same pattern, so the current year does not change
    ''' the output. Month names follow the current culture, and the Expires flag is not consulted.
    ''' </summary>
    Public ReadOnly Property ExpiresDisplay() As String
        Get
            Dim strReturn = ""

            If Now.ToString("yyyy") = EndDate.ToString("yyyy") Then
                strReturn = EndDate.ToString("MMM dd, yyyy")
            Else
                strReturn = EndDate.ToString("MMM dd, yyyy")
            End If

            Return strReturn
        End Get
    End Property


    ''' <summary>
    ''' Stored only; any ordering by this value happens outside this class.
    ''' </summary>
    Public Property DisplayOrder() As Integer
        Get
            Return mint_DisplayOrder
        End Get
        Set(value As Integer)
            mint_DisplayOrder = value
            OnPropertyChanged("DisplayOrder")
        End Set
    End Property


    ''' <summary>
    ''' True when either the stored member-pricing flag or HasRestrictions is set. VB Or does not
    ''' short-circuit, so HasRestrictions is evaluated on every read, and reading this property can
    ''' therefore also set mbol_HasRestrictions.
    ''' </summary>
    Public ReadOnly Property HasRestrictionsOrMemberPricing() As Boolean
        Get
            If HasMemberPricing = True Or HasRestrictions = True Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Property SoldOut() As Boolean
        Get
            Return mbol_SoldOut
        End Get
        Set(value As Boolean)
            mbol_SoldOut = value
            OnPropertyChanged("SoldOut")
        End Set
    End Property


    ''' <summary>
    ''' ItemsRemaining and SoldCount are Doubles although they hold counts; both are stored as
    ''' given, with no link to MaxItemsAvail or SoldOut.
    ''' </summary>
    Public Property ItemsRemaining() As Double
        Get
            Return mdbl_ItemsRemaining
        End Get
        Set(value As Double)
            mdbl_ItemsRemaining = value
            OnPropertyChanged("ItemsRemaining")
        End Set
    End Property


    Public Property SoldCount() As Double
        Get
            Return mdbl_SoldCount
        End Get
        Set(value As Double)
            mdbl_SoldCount = value
            OnPropertyChanged("SoldCount")
        End Set
    End Property


    ''' <summary>
    ''' Replacing the list swaps the reference; HasCustomRegistrationFields reads Count live, so the
    ''' new list must not be Nothing.
    ''' </summary>
    Public Property CustomRegistrationFields() As List(Of WC_EventCustomRegField)
        Get
            Return mlst_CustomRegistrationFields
        End Get
        Set(value As List(Of WC_EventCustomRegField))
            mlst_CustomRegistrationFields = value
            OnPropertyChanged("CustomRegistrationFields")
        End Set
    End Property

    ''' <summary>
    ''' Computed fresh on every read with no cached field, so emptying the list turns it back to
    ''' False at once, unlike HasCECredits.
    ''' </summary>
    Public ReadOnly Property HasCustomRegistrationFields() As Boolean
        Get
            If CustomRegistrationFields.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The name is bracketed because Event is a VB keyword. It starts as a new WC_Event, so a fresh
    ''' instance returns an object rather than Nothing, and the setter raises no change
    ''' notification.
    ''' </summary>
    Public Property [Event]() As WC_Event
        Get
            Return mobj_Event
        End Get
        Set(value As WC_Event)
            mobj_Event = value
        End Set
    End Property

End Class

''' <summary>
''' Links one AffCode, with its AffID, to a price row through EventPriceID; WC_EventPrice keeps
''' entries of this type in AffCodeRestrictions.
''' </summary>
Public Class WC_EventPriceAffCode
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' All fields start at zero or empty text, so a fresh entry references no price row and no
    ''' AffID.
    ''' </summary>
    Private mint_ID As Integer = 0
    Private mint_EventPriceID As Integer = 0
    Private mstr_AffCode As String = ""
    Private mint_AffID As Integer = 0


    <WC_DataStructure(True)>
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            OnPropertyChanged(New PropertyChangedEventArgs("ID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventPriceID() As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(value As Integer)
            mint_EventPriceID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventPriceID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AffCode() As String
        Get
            Return mstr_AffCode
        End Get
        Set(value As String)
            mstr_AffCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffCode"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AffID() As Integer
        Get
            Return mint_AffID
        End Get
        Set(value As Integer)
            mint_AffID = value
            OnPropertyChanged(New PropertyChangedEventArgs("AffID"))
        End Set
    End Property

End Class

''' <summary>
''' One CE credit entry for a price row. CEUTotalCredits adds up Credits, and CEUCreditsDisplay
''' pairs each Credits value with its CECreditType text.
''' </summary>
Public Class WC_EventPriceCreditType
    Inherits WC_DataStructureBase

    Private mint_EventPriceCreditTypeID As Integer = 0
    Private mint_CECreditTypeID As Integer = 0
    Private mint_EventPriceID As Integer = 0
    ''' <summary>
    ''' Credits is a Double, so fractional amounts such as 1.5 pass through the sum and the display
    ''' text unchanged.
    ''' </summary>
    Private mdbl_Credits As Double = 0.0
    Private mstr_IRSProgramNumber As String = ""
    Private mstr_CECreditType As String = ""


    <WC_DataStructure(True)>
    Public Property EventPriceCreditTypeID() As Integer
        Get
            Return mint_EventPriceCreditTypeID
        End Get
        Set(value As Integer)
            mint_EventPriceCreditTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventPriceCreditTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CECreditTypeID() As Integer
        Get
            Return mint_CECreditTypeID
        End Get
        Set(value As Integer)
            mint_CECreditTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("CECreditTypeID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventPriceID() As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(value As Integer)
            mint_EventPriceID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventPriceID"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Credits() As Double
        Get
            Return mdbl_Credits
        End Get
        Set(value As Double)
            mdbl_Credits = value
            OnPropertyChanged(New PropertyChangedEventArgs("Credits"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property IRSProgramNumber() As String
        Get
            Return mstr_IRSProgramNumber
        End Get
        Set(value As String)
            mstr_IRSProgramNumber = value
            OnPropertyChanged(New PropertyChangedEventArgs("IRSProgramNumber"))
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other properties here, this one carries no WC_DataStructure attribute and raises
    ''' no change notification; it supplies the label text in CEUCreditsDisplay.
    ''' </summary>
    Public Property CECreditType() As String
        Get
            Return mstr_CECreditType
        End Get
        Set(value As String)
            mstr_CECreditType = value
        End Set
    End Property
End Class


<Serializable()>
Public Class WC_EventFee
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' No initializers. Numbers start at 0, IsFlat at False, strings at Nothing rather than an
    ''' empty string, and dates at the Date type's minimum value, so code reading a fresh fee must
    ''' allow for Nothing text.
    ''' </summary>
    Private mint_EventFeeId As Integer
    Private mint_EventId As Integer
    ''' <summary>
    ''' Typed as the nested EventFeeTypes enum, whose only named member is PaymentMethod = 1; a
    ''' fresh instance holds 0, which matches no named member.
    ''' </summary>
    Private mint_FeeType As EventFeeTypes
    Private mint_FeeSubType As Integer
    Private mbol_IsFlat As Boolean
    Private mdbl_Amount As Double
    Private mstr_ChangedBy As String
    Private mstr_CreatedBy As String
    Private mobj_DateCreated As Date
    Private mobj_DateChanged As Date


    Private mstr_Description As String
    Private mint_ItemNum As Integer
    ''' <summary>
    ''' The tax fields are Decimal while Amount is a Double, so arithmetic that mixes them needs an
    ''' explicit conversion.
    ''' </summary>
    Private mint_TaxPercent As Decimal
    Private mint_TaxFlatAmount As Decimal


    Public Sub New()

    End Sub

    <WC_DataStructure(True)>
    Public Property EventFeeId() As Integer
        Get
            Return mint_EventFeeId
        End Get
        Set(value As Integer)
            mint_EventFeeId = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventFeeId"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventId() As Integer
        Get
            Return mint_EventId
        End Get
        Set(value As Integer)
            mint_EventId = value
            OnPropertyChanged(New PropertyChangedEventArgs("EventId"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property FeeType() As EventFeeTypes
        Get
            Return mint_FeeType
        End Get
        Set(value As EventFeeTypes)
            mint_FeeType = value
            OnPropertyChanged(New PropertyChangedEventArgs("FeeType"))
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain Integer; this class does not convert it to PaymentMethodFeeSubTypes. Its
    ''' setter raises no change notification, and neither do those of Description and ItemNum.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property FeeSubType() As Integer
        Get
            Return mint_FeeSubType
        End Get
        Set(value As Integer)
            mint_FeeSubType = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property IsFlat() As Boolean
        Get
            Return mbol_IsFlat
        End Get
        Set(value As Boolean)
            mbol_IsFlat = value
            OnPropertyChanged(New PropertyChangedEventArgs("IsFlat"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(value As Double)
            mdbl_Amount = value
            OnPropertyChanged(New PropertyChangedEventArgs("Amount"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateCreated() As Date
        Get
            Return mobj_DateCreated
        End Get
        Set(value As Date)
            mobj_DateCreated = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DateChanged() As Date
        Get
            Return mobj_DateChanged
        End Get
        Set(value As Date)
            mobj_DateChanged = value
            OnPropertyChanged(New PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    ''' <summary>
    ''' The property is named ChangeBy while its field is mstr_ChangedBy; the notification uses the
    ''' property's name.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property ChangeBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("ChangeBy"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CreatedBy() As String
        Get
            Return mstr_CreatedBy
        End Get
        Set(value As String)
            mstr_CreatedBy = value
            OnPropertyChanged(New PropertyChangedEventArgs("CreatedBy"))
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(value As Integer)
            mint_ItemNum = value
        End Set
    End Property

    ''' <summary>
    ''' TaxPercent and TaxFlatAmount carry no WC_DataStructure attribute, and their setters raise no
    ''' change notification.
    ''' </summary>
    Public Property TaxPercent() As Decimal
        Get
            Return mint_TaxPercent
        End Get
        Set(value As Decimal)
            mint_TaxPercent = value
        End Set
    End Property

    Public Property TaxFlatAmount() As Decimal
        Get
            Return mint_TaxFlatAmount
        End Get
        Set(value As Decimal)
            mint_TaxFlatAmount = value
        End Set
    End Property

    ''' <summary>
    ''' Only one fee type is defined; FeeType holds 1 for a payment-method fee. Outside code names
    ''' the enum as WC_EventFee.EventFeeTypes because it is nested.
    ''' </summary>
    Public Enum EventFeeTypes
        PaymentMethod = 1
    End Enum

    ''' <summary>
    ''' Numbered 1 to 4, one per payment method; zero is not a named value, so an unset FeeSubType
    ''' of 0 matches none of them.
    ''' </summary>
    Public Enum PaymentMethodFeeSubTypes
        BillMeLater = 1
        PayAtDoor = 2
        CreditCard = 3
        PurchaseOrder = 4
    End Enum

End Class


''' <summary>
''' Per-price record of which of four payment methods are accepted, keyed by EventPriceID. Every
''' flag starts False, so a fresh record accepts none until the setters say otherwise.
''' </summary>
Public Class WC_EventPricePaymentMethod
    Inherits WC_DataStructureBase
    Private mint_EventPricePaymentMethodID As Integer = 0

    Private mint_EventPriceID As Integer = 0

    Private mbol_AcceptBillSignUp As Boolean = False
    Private mbol_AcceptPayAtDoor As Boolean = False
    Private mbol_AcceptCreditCard As Boolean = False
    Private mbol_AcceptPO As Boolean = False


    <WC_DataStructure(True)>
    Public Property EventPricePaymentMethodID() As Integer
        Get
            Return mint_EventPricePaymentMethodID
        End Get
        Set(value As Integer)
            mint_EventPricePaymentMethodID = value
            OnPropertyChanged("EventPricePaymentMethodID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventPriceID() As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(value As Integer)
            mint_EventPriceID = value
            OnPropertyChanged("EventPriceID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AcceptBillSignUp() As Boolean
        Get
            Return mbol_AcceptBillSignUp
        End Get
        Set(value As Boolean)
            mbol_AcceptBillSignUp = value
            OnPropertyChanged("AcceptBillSignUp")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AcceptPayAtDoor() As Boolean
        Get
            Return mbol_AcceptPayAtDoor
        End Get
        Set(value As Boolean)
            mbol_AcceptPayAtDoor = value
            OnPropertyChanged("AcceptPayAtDoor")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AcceptCreditCard() As Boolean
        Get
            Return mbol_AcceptCreditCard
        End Get
        Set(value As Boolean)
            mbol_AcceptCreditCard = value
            OnPropertyChanged("AcceptCreditCard")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property AcceptPO() As Boolean
        Get
            Return mbol_AcceptPO
        End Get
        Set(value As Boolean)
            mbol_AcceptPO = value
            OnPropertyChanged("AcceptPO")
        End Set
    End Property

End Class


''' <summary>
''' Links an event to a promo code by their IDs under its own EventPromoCodeID; all three start at
''' zero, so a fresh instance links nothing.
''' </summary>
Public Class WC_EventPromoCode
    Inherits WC_DataStructureBase
    Private mint_EventPromoCodeID As Integer = 0
    Private mint_EventID As Integer = 0
    Private mint_PromoCodeID As Integer = 0

    <WC_DataStructure(True)>
    Public Property EventPromoCodeID() As Integer
        Get
            Return mint_EventPromoCodeID
        End Get
        Set(value As Integer)
            mint_EventPromoCodeID = value
            OnPropertyChanged("EventPromoCodeID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(value As Integer)
            mint_EventID = value
            OnPropertyChanged("EventID")
        End Set
    End Property


    <WC_DataStructure(True)>
    Public Property PromoCodeID() As Integer
        Get
            Return mint_PromoCodeID
        End Get
        Set(value As Integer)
            mint_PromoCodeID = value
            OnPropertyChanged("PromoCodeID")
        End Set
    End Property

End Class
