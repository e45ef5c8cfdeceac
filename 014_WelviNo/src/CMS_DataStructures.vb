' Defines the small data holders the program passes around: generic name/value containers, a
' notifying integer wrapper, a named list, lookup-type records for credit types, address, contact,
' member activity and phone types, and an ID-plus-sort-keys record. Most of them inherit
' WC_DataStructureBase. The lookup records call its OnPropertyChanged from every setter, and
' WC_IntegerValue does the same for Value, so bound views hear about each assignment. The generic
' containers and WC_IDSortCollection only store values and raise nothing. No setter checks or
' compares its value, and every assignment notifies even when the value is unchanged.
Imports System.ComponentModel
Imports Newtonsoft.Json

''' <summary>
''' Wraps one Integer so that it can be passed around by reference and raise a change notification
''' when it is replaced, which a bare Integer cannot do.
''' </summary>
Public Class WC_IntegerValue
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Starts at zero, so a parameterless instance reads and prints as zero until Value is
    ''' assigned.
    ''' </summary>
    Private mobj_Value As Integer = 0

    Public Property Value As Integer
        Get
            Return mobj_Value
        End Get
        Set(value As Integer)
            mobj_Value = value
            ' The field is written before the event is raised, so a listener that reads Value in
            ' its handler already sees the new number.
            OnPropertyChanged(New PropertyChangedEventArgs("Value"))
        End Set
    End Property
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Assigns through the Value property rather than the field, so this constructor also runs the
    ''' change-notification path.
    ''' </summary>
    Public Sub New(Value As Integer)
        Me.Value = Value
    End Sub
    ''' <summary>
    ''' Returns Integer.ToString of the current value, formatted with the current culture, so a list
    ''' or combo box that shows the object displays the number itself, for example 42 shows as "42".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Value.ToString()
    End Function
End Class

''' <summary>
''' A List(Of T) that also carries a Name. It does not inherit WC_DataStructureBase, so neither the
''' name nor the items raise property-change notifications beyond what List itself offers.
''' </summary>
Public Class WC_NamedList(Of T)
    Inherits List(Of T)

    ''' <summary>
    ''' Defaults to an empty string rather than Nothing, so callers can read Name without a null
    ''' check.
    ''' </summary>
    Private mstr_Name As String = ""

    Public Property Name As String
        Get
            Return mstr_Name
        End Get
        Set(value As String)
            mstr_Name = value
        End Set
    End Property
End Class

''' <summary>
''' Holds a primary name, an alternate name and an untyped value. None of its setters raise change
''' notifications.
''' </summary>
<Serializable()> _
Public Class WC_NameNameValue
    Inherits WC_DataStructureBase

    Private mstr_Name As String = ""
    Private mstr_AlternateName As String = ""
    ''' <summary>
    ''' Value is typed as Object and starts as Nothing, so consumers must cast it and must handle
    ''' the unset case.
    ''' </summary>
    Private mobj_Value As Object = Nothing

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Writes the fields directly, so building an instance raises no notification. Passing Nothing
    ''' for a name stores Nothing and replaces the empty-string default.
    ''' </summary>
    Public Sub New(Name As String, AlternateName As String, Value As Object)
        mstr_Name = Name
        mstr_AlternateName = AlternateName
        mobj_Value = Value
    End Sub
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
        End Set
    End Property
    Public Property AlternateName() As String
        Get
            Return mstr_AlternateName
        End Get
        Set(ByVal value As String)
            mstr_AlternateName = value
        End Set
    End Property
    Public Property Value() As Object
        Get
            Return mobj_Value
        End Get
        Set(ByVal value As Object)
            mobj_Value = value
        End Set
    End Property

End Class
''' <summary>
''' The two-part pick-list pair that WC_ContactType.ToNameValue produces. Name is the text and Value
''' is an arbitrary Object; neither raises notifications.
''' </summary>
<Serializable()> _
Public Class WC_NameValue
    Inherits WC_DataStructureBase
    Private mstr_Name As String = ""
    Private mobj_Value As Object = Nothing

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Stores both arguments as given. A Nothing name is kept as Nothing and does not fall back to
    ''' the empty-string default.
    ''' </summary>
    Public Sub New(Name As String, Value As Object)
        mstr_Name = Name
        mobj_Value = Value
    End Sub
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
        End Set
    End Property
    Public Property Value() As Object
        Get
            Return mobj_Value
        End Get
        Set(ByVal value As Object)
            mobj_Value = value
        End Set
    End Property
End Class
''' <summary>
''' A name with two untyped values. The constructor overloads let a caller supply a prefix of the
''' values, and anything not supplied stays Nothing.
''' </summary>
<Serializable()> _
Public Class WC_NameValueValue
    Inherits WC_DataStructureBase

    Private mstr_Name As String = ""
    Private mobj_Value1 As Object = Nothing
    Private mobj_Value2 As Object = Nothing

    Public Sub New()

    End Sub
    ''' <summary>
    ''' With only a name, Value1 and Value2 both stay Nothing. For example, New
    ''' WC_NameValueValue("x", 5) leaves Value2 as Nothing.
    ''' </summary>
    Public Sub New(Name As String)
        mstr_Name = Name
    End Sub
    Public Sub New(Name As String, Value1 As Object)
        mstr_Name = Name
        mobj_Value1 = Value1
    End Sub
    Public Sub New(Name As String, Value1 As Object, Value2 As Object)
        mstr_Name = Name
        mobj_Value1 = Value1
        mobj_Value2 = Value2
    End Sub
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
        End Set
    End Property
    Public Property Value1() As Object
        Get
            Return mobj_Value1
        End Get
        Set(ByVal value As Object)
            mobj_Value1 = value
        End Set
    End Property
    Public Property Value2() As Object
        Get
            Return mobj_Value2
        End Get
        Set(ByVal value As Object)
            mobj_Value2 = value
        End Set
    End Property

End Class
''' <summary>
''' The same pattern as WC_NameValueValue extended to three values. Unlike the three containers
''' above it, it carries no Serializable attribute.
''' </summary>
Public Class WC_NameValueValueValue
    Inherits WC_DataStructureBase

    Private mstr_Name As String = ""
    Private mobj_Value1 As Object = Nothing
    Private mobj_Value2 As Object = Nothing
    Private mobj_Value3 As Object = Nothing

    Public Sub New()

    End Sub
    Public Sub New(Name As String)
        mstr_Name = Name
    End Sub
    Public Sub New(Name As String, Value1 As Object)
        mstr_Name = Name
        mobj_Value1 = Value1
    End Sub
    Public Sub New(Name As String, Value1 As Object, Value2 As Object)
        mstr_Name = Name
        mobj_Value1 = Value1
        mobj_Value2 = Value2
    End Sub
    ''' <summary>
    ''' The overloads fill values strictly left to right, so there is no constructor that sets
    ''' Value3 while leaving Value1 unset; use the property setters for that.
    ''' </summary>
    Public Sub New(Name As String, Value1 As Object, Value2 As Object, Value3 As Object)
        mstr_Name = Name
        mobj_Value1 = Value1
        mobj_Value2 = Value2
        mobj_Value3 = Value3
    End Sub
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
        End Set
    End Property
    Public Property Value1() As Object
        Get
            Return mobj_Value1
        End Get
        Set(ByVal value As Object)
            mobj_Value1 = value
        End Set
    End Property
    Public Property Value2() As Object
        Get
            Return mobj_Value2
        End Get
        Set(ByVal value As Object)
            mobj_Value2 = value
        End Set
    End Property
    Public Property Value3() As Object
        Get
            Return mobj_Value3
        End Get
        Set(ByVal value As Object)
            mobj_Value3 = value
        End Set
    End Property

End Class

''' <summary>
''' One record of a continuing-education credit type. Every property is tagged
''' WC_DataStructure(True), and every setter raises PropertyChanged with the property's own name.
''' </summary>
Public Class WC_CE_CreditType
    Inherits WC_DataStructureBase

    Private mint_CECreditTypeID As Integer = 0
    Private mstr_CECreditType As String = ""
    Private mstr_Descr As String = ""
    Private mint_AccreditationCycleMonths As Integer = 0
    ''' <summary>
    ''' Both audit dates start at the same fixed date literal rather than Date.MinValue, so code
    ''' testing whether a date was ever set must compare against that literal.
    ''' </summary>
    Private mdte_DateChanged As Date = #1/1/1900#
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mstr_ChangedBy As String = ""
    ''' <summary>
    ''' The attribute is applied with True to each persisted property of this class. Its meaning
    ''' lies in WC_DataStructureAttribute, not here.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property CECreditTypeID() As Integer
        Get
            Return (mint_CECreditTypeID)
        End Get
        Set(ByVal value As Integer)
            mint_CECreditTypeID = value
            ' The name passed to the event is a plain string, not NameOf, so renaming the property
            ' without updating this text silently breaks bindings that listen for it.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CECreditTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property CECreditType() As String
        Get
            Return (mstr_CECreditType)
        End Get
        Set(ByVal value As String)
            mstr_CECreditType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("CECreditType"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return (mstr_Descr)
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    ''' <summary>
    ''' No range check is done, so zero, negative or very large month counts are all stored and
    ''' announced as given.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property AccreditationCycleMonths() As Integer
        Get
            Return (mint_AccreditationCycleMonths)
        End Get
        Set(ByVal value As Integer)
            mint_AccreditationCycleMonths = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AccreditationCycleMonths"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return (mdte_DateChanged)
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return (mdte_DateCreated)
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property ChangedBy() As String
        Get
            Return (mstr_ChangedBy)
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("ChangedBy"))
        End Set
    End Property

End Class
''' <summary>
''' One record of an address type, including two flags that say whether the type is the default for
''' billing and for mailing.
''' </summary>
Public Class WC_AddressType
    Inherits WC_DataStructureBase

    Private mint_AddressTypeID As Integer = 0
    Private mstr_AddressType As String = ""
    Private mstr_Descr As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    ''' <summary>
    ''' Both default flags start False. This class does nothing to keep only one address type marked
    ''' as the billing or mailing default; any such rule must be kept by whoever sets them.
    ''' </summary>
    Private mbol_BillingDefault As Boolean = False
    Private mbol_MailingDefault As Boolean = False

    <WC_DataStructure(True)> _
    Public Property AddressTypeID() As Integer
        Get
            Return (mint_AddressTypeID)
        End Get
        Set(ByVal value As Integer)
            mint_AddressTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AddressTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property AddressType() As String
        Get
            Return (mstr_AddressType)
        End Get
        Set(ByVal value As String)
            mstr_AddressType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AddressType"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return (mstr_Descr)
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Descr"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return (mdte_DateCreated)
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return (mdte_DateChanged)
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

    ''' <summary>
    ''' Setting BillingDefault leaves MailingDefault untouched, so one type can be the default for
    ''' both, for neither, or for just one of them.
    ''' </summary>
    <WC_DataStructure(True)> _
    Public Property BillingDefault() As Boolean
        Get
            Return (mbol_BillingDefault)
        End Get
        Set(value As Boolean)
            mbol_BillingDefault = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("BillingDefault"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property MailingDefault() As Boolean
        Get
            Return (mbol_MailingDefault)
        End Get
        Set(value As Boolean)
            mbol_MailingDefault = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MailingDefault"))
        End Set
    End Property
End Class
''' <summary>
''' One record of a contact type. It has no numeric ID field, so the ContactType text is the only
''' value ToNameValue passes on.
''' </summary>
Public Class WC_ContactType
    Inherits WC_DataStructureBase

    Private mstr_ContactType As String = ""
    Private mstr_Descr As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#

    <WC_DataStructure(True)> _
    Public Property ContactType() As String
        Get
            Return (mstr_ContactType)
        End Get
        Set(ByVal value As String)
            mstr_ContactType = value
            ' Uses the string overload of OnPropertyChanged rather than building
            ' PropertyChangedEventArgs; the name must still match the property exactly.
            OnPropertyChanged("ContactType")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return (mstr_Descr)
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return (mdte_DateCreated)
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return (mdte_DateChanged)
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    ''' <summary>
    ''' The type as a pick-list entry: ContactType both shown and returned, as the contact type
    ''' lists show it.
    ''' </summary>
    Public Function ToNameValue() As WC_NameValue
        ' Builds a new pair on each call, so later edits to this contact type do not change pairs
        ' already handed out.
        Return New WC_NameValue(ContactType, ContactType)
    End Function
End Class
''' <summary>
''' One record of a member activity type, with three flags for add, drop and change.
''' </summary>
Public Class WC_MemberActivityType
    Inherits WC_DataStructureBase

    Private mint_ActivityTypeID As Integer = 0
    Private mstr_ActivityType As String = ""
    Private mstr_Descr As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#
    ''' <summary>
    ''' The three flags are independent Booleans and all start False. Nothing here stops more than
    ''' one, or none, from being True at the same time.
    ''' </summary>
    Private mbol_AddCode As Boolean = False
    Private mbol_DropCode As Boolean = False
    Private mbol_ChangeCode As Boolean = False

    <WC_DataStructure(True)> _
    Public Property ActivityTypeID() As Integer
        Get
            Return (mint_ActivityTypeID)
        End Get
        Set(ByVal value As Integer)
            mint_ActivityTypeID = value
            OnPropertyChanged("ActivityTypeID")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property ActivityType() As String
        Get
            Return (mstr_ActivityType)
        End Get
        Set(ByVal value As String)
            mstr_ActivityType = value
            OnPropertyChanged("ActivityType")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property Descr() As String
        Get
            Return (mstr_Descr)
        End Get
        Set(ByVal value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return (mdte_DateCreated)
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return (mdte_DateChanged)
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    <WC_DataStructure(True)> _
    Public Property AddCode() As Boolean
        Get
            Return (mbol_AddCode)
        End Get
        Set(ByVal value As Boolean)
            mbol_AddCode = value
            OnPropertyChanged("AddCode")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DropCode() As Boolean
        Get
            Return (mbol_DropCode)
        End Get
        Set(ByVal value As Boolean)
            mbol_DropCode = value
            OnPropertyChanged("DropCode")
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property ChangeCode() As Boolean
        Get
            Return (mbol_ChangeCode)
        End Get
        Set(ByVal value As Boolean)
            mbol_ChangeCode = value
            OnPropertyChanged("ChangeCode")
        End Set
    End Property

End Class
''' <summary>
''' One record of a phone type. It follows the same notifying pattern as WC_CE_CreditType, using
''' PropertyChangedEventArgs.
''' </summary>
Public Class WC_PhoneType
    Inherits WC_DataStructureBase

    Private mint_PhoneTypeID As Integer = 0
    Private mstr_PhoneType As String = ""
    ''' <summary>
    ''' Here the description is exposed as PhoneTypeDescr, not Descr as in the sibling type classes,
    ''' so generic code that looks up a Descr property by name will not find it on this class.
    ''' </summary>
    Private mstr_PhoneTypeDescr As String = ""
    Private mdte_DateCreated As Date = #1/1/1900#
    Private mdte_DateChanged As Date = #1/1/1900#

    <WC_DataStructure(True)> _
    Public Property PhoneTypeID() As Integer
        Get
            Return (mint_PhoneTypeID)
        End Get
        Set(ByVal value As Integer)
            mint_PhoneTypeID = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PhoneTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property PhoneType() As String
        Get
            Return (mstr_PhoneType)
        End Get
        Set(ByVal value As String)
            mstr_PhoneType = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PhoneType"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property PhoneTypeDescr() As String
        Get
            Return (mstr_PhoneTypeDescr)
        End Get
        Set(ByVal value As String)
            mstr_PhoneTypeDescr = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("PhoneTypeDescr"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateCreated() As Date
        Get
            Return (mdte_DateCreated)
        End Get
        Set(ByVal value As Date)
            mdte_DateCreated = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateCreated"))
        End Set
    End Property
    <WC_DataStructure(True)> _
    Public Property DateChanged() As Date
        Get
            Return (mdte_DateChanged)
        End Get
        Set(ByVal value As Date)
            mdte_DateChanged = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("DateChanged"))
        End Set
    End Property

End Class
''' <summary>
''' Despite its name, this class holds a single integer ID and five untyped sort keys, not a
''' collection. None of its setters raise change notifications.
''' </summary>
Public Class WC_IDSortCollection
    Inherits WC_DataStructureBase

    Private mint_ID As Integer = 0
    ''' <summary>
    ''' All five sort keys start as Nothing and may hold values of any type, so any comparer that
    ''' orders by them must deal with Nothing and with mixed types.
    ''' </summary>
    Private mobj_SortValue1 As Object = Nothing
    Private mobj_SortValue2 As Object = Nothing
    Private mobj_SortValue3 As Object = Nothing
    Private mobj_SortValue4 As Object = Nothing
    Private mobj_SortValue5 As Object = Nothing

    ''' <summary>
    ''' ID starts at zero. Because it is a plain property with no notification, changing it after
    ''' the object is bound will not refresh a view.
    ''' </summary>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
        End Set
    End Property
    Public Property SortValue1 As Object
        Get
            Return mobj_SortValue1
        End Get
        Set(value As Object)
            mobj_SortValue1 = value
        End Set
    End Property
    Public Property SortValue2 As Object
        Get
            Return mobj_SortValue2
        End Get
        Set(value As Object)
            mobj_SortValue2 = value
        End Set
    End Property
    Public Property SortValue3 As Object
        Get
            Return mobj_SortValue3
        End Get
        Set(value As Object)
            mobj_SortValue3 = value
        End Set
    End Property
    Public Property SortValue4 As Object
        Get
            Return mobj_SortValue4
        End Get
        Set(value As Object)
            mobj_SortValue4 = value
        End Set
    End Property
    Public Property SortValue5 As Object
        Get
            Return mobj_SortValue5
        End Get
        Set(value As Object)
            mobj_SortValue5 = value
        End Set
    End Property

End Class
