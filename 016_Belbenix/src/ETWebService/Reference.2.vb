' Defines the data classes a SOAP proxy sends to and receives from a web service as XML, and each
' property simply reads or writes a private backing field, with no checks or side effects.
' AttribValue stands alone. Subscriber, SubscriberList, MasterUnsub, List and Import derive from
' the abstract ETWSObject, and Group derives from List, so each of them inherits the ID,
' StatusCode and ErrorID members. XmlSerializer reads and writes the public properties. For
' optional value-type members it pairs the value with a Boolean named after it plus Specified;
' that flag decides whether the element is written and records whether it was present when
' reading. A caller building a request must set both the value and its flag, and code reading a
' response should check the flag before trusting the value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ETWebService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class AttribValue
        
        ''' <summary>
        ''' Holds the text of the Name element. A Nothing value makes the serializer leave the
        ''' element out, while an empty string writes an empty element, so the two cases differ in
        ''' the XML the service receives.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Backs the property declared as [Default], which needs brackets because Default is a
        ''' reserved word in Visual Basic. The brackets are only Visual Basic syntax, so the XML
        ''' element is still named Default.
        ''' </summary>
        Private defaultField As String
        
        ''' <summary>
        ''' Plain text with no companion flag: Nothing omits the element and any other string is
        ''' written with XML special characters escaped by the serializer.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' This Integer has no Specified partner, unlike most optional numbers in the other classes
        ''' here, so it is always serialized. An instance that never had DisplayOrder assigned sends
        ''' 0, and a response without the element also leaves 0, so an explicit 0 and an absent
        ''' value look the same.
        ''' </summary>
        Private displayOrderField As Integer
        
        ''' <summary>
        ''' Always written as well; a fresh AttribValue sends false for IsChecked because a Boolean
        ''' field starts out False.
        ''' </summary>
        Private isCheckedField As Boolean
        
        '''<remarks/>
        Public Property Name() As String
            Get
                ' Returns the field as is; a Name that was never assigned comes back as Nothing,
                ' not as an empty string.
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Default]() As String
            Get
                Return Me.defaultField
            End Get
            Set
                ' Stores whatever is passed, Nothing included, without trimming or checking it.
                Me.defaultField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DisplayOrder() As Integer
            Get
                ' A display order read from a response is whatever integer the XML held; nothing
                ' here enforces a range or uniqueness across instances.
                Return Me.displayOrderField
            End Get
            Set
                Me.displayOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsChecked() As Boolean
            Get
                Return Me.isCheckedField
            End Get
            Set
                Me.isCheckedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Subscriber)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SubscriberList)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MasterUnsub)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(List)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Group)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Import)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ExtendedImport)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Folder)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AttributeDescription)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ETWSQuery)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ETWSAttribute))>  _
    Public MustInherit Class ETWSObject
        
        ''' <summary>
        ''' ID has no Specified flag, so it is written for every object of every derived class. A
        ''' new object whose ID was never assigned therefore sends the element with value 0 rather
        ''' than omitting it.
        ''' </summary>
        Private idField As Integer
        
        ''' <summary>
        ''' Also written unconditionally. An unset enum field holds the underlying value 0, so what
        ''' an untouched object sends depends on which StatusCode member, if any, has that value.
        ''' </summary>
        Private statusCodeField As StatusCode
        
        ''' <summary>
        ''' Paired with errorIDFieldSpecified below. The serializer writes ErrorID only when that
        ''' flag is True, and when reading it sets the flag to True if the element was present.
        ''' </summary>
        Private errorIDField As Integer
        
        ''' <summary>
        ''' Marked XmlIgnore through its property, so it never appears in the XML. It is still a
        ''' field of a Serializable class, so binary serialization carries it along with the value
        ''' it guards.
        ''' </summary>
        Private errorIDFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property ID() As Integer
            Get
                ' Example: a deserialized Subscriber whose XML held ID 42 returns 42 here; one
                ' whose XML had no ID element returns 0.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StatusCode() As StatusCode
            Get
                Return Me.statusCodeField
            End Get
            Set
                ' Replaces the status wholesale; no transition rules between status values are
                ' checked.
                Me.statusCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ErrorID() As Integer
            Get
                Return Me.errorIDField
            End Get
            Set
                ' Assigning ErrorID does not raise ErrorIDSpecified. A caller who sets only this
                ' value sends no ErrorID element at all.
                Me.errorIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ErrorIDSpecified() As Boolean
            Get
                ' The serializer finds this flag purely by its name, ErrorID plus Specified.
                ' Renaming either property breaks the pairing without any compile error, and the
                ' element would then always be written.
                Return Me.errorIDFieldSpecified
            End Get
            Set
                ' Setting the flag True while ErrorID was never assigned sends an ErrorID of 0.
                Me.errorIDFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class Subscriber
        Inherits ETWSObject
        
        ''' <summary>
        ''' Starts as Date.MinValue until assigned. With HeldDateSpecified False that default is
        ''' never sent, but raising the flag without assigning a date sends Date.MinValue as a real
        ''' value.
        ''' </summary>
        Private heldDateField As Date
        
        ''' <summary>
        ''' Records whether HeldDate is meaningful. After deserialization it is True only if the
        ''' response contained a HeldDate element.
        ''' </summary>
        Private heldDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same value-and-flag pattern as HeldDate: the date is sent only when JoinedDateSpecified
        ''' is True.
        ''' </summary>
        Private joinedDateField As Date
        
        Private joinedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' On reading, the serializer fills this from the element's date-time text. The flag is the
        ''' only way to tell a missing date from one that happens to equal Date.MinValue.
        ''' </summary>
        Private lastBounceDateField As Date
        
        Private lastBounceDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum value with a flag. Without EmailTypeSpecified the element is omitted, so the
        ''' service never sees the enum member whose underlying value is 0 unless the caller asks
        ''' for it.
        ''' </summary>
        Private emailTypeField As EmailType
        
        Private emailTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Example: a response carrying NumberOfBounces 0 leaves this at 0 with the flag True,
        ''' while a response without the element leaves 0 with the flag False. Code that reads only
        ''' the count cannot tell the two apart.
        ''' </summary>
        Private numberOfBouncesField As Integer
        
        Private numberOfBouncesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional date handled like HeldDate; it is meaningful only while UnsubDateSpecified is
        ''' True.
        ''' </summary>
        Private unsubDateField As Date
        
        Private unsubDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Strings carry no Specified flag; Nothing is the only way to leave UnsubReason out of the
        ''' XML.
        ''' </summary>
        Private unsubReasonField As String
        
        ''' <summary>
        ''' No format check happens here. Any string assigned goes out as element text, and an
        ''' address is absent from the XML only when this is Nothing.
        ''' </summary>
        Private emailAddressField As String
        
        ''' <summary>
        ''' Subscriber-level status with its own flag. It is separate from the per-list statuses
        ''' held in each SubscriberList of Lists, and nothing here keeps the two in step.
        ''' </summary>
        Private subscriberStatusField As SubStatus
        
        Private subscriberStatusFieldSpecified As Boolean
        
        ''' <summary>
        ''' The serializer writes a DataProfileValues wrapper element with one child per entry. It
        ''' omits the wrapper when the array is Nothing and writes an empty wrapper for a
        ''' zero-length array, so those two cases reach the service differently.
        ''' </summary>
        Private dataProfileValuesField() As ETWSAttribute
        
        ''' <summary>
        ''' Each entry is a SubscriberList, itself an ETWSObject. Every entry therefore carries its
        ''' own ID and StatusCode as well as the membership-specific fields.
        ''' </summary>
        Private listsField() As SubscriberList
        
        '''<remarks/>
        Public Property HeldDate() As Date
            Get
                Return Me.heldDateField
            End Get
            Set
                Me.heldDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HeldDateSpecified() As Boolean
            Get
                Return Me.heldDateFieldSpecified
            End Get
            Set
                ' Must be set True by the caller whenever HeldDate is meant to be sent; assigning
                ' HeldDate alone never does it.
                Me.heldDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property JoinedDate() As Date
            Get
                Return Me.joinedDateField
            End Get
            Set
                Me.joinedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property JoinedDateSpecified() As Boolean
            Get
                Return Me.joinedDateFieldSpecified
            End Get
            Set
                Me.joinedDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastBounceDate() As Date
            Get
                Return Me.lastBounceDateField
            End Get
            Set
                Me.lastBounceDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastBounceDateSpecified() As Boolean
            Get
                Return Me.lastBounceDateFieldSpecified
            End Get
            Set
                Me.lastBounceDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailType() As EmailType
            Get
                ' An enum read from a response holds whatever member the XML named, with no
                ' further checks.
                Return Me.emailTypeField
            End Get
            Set
                Me.emailTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmailTypeSpecified() As Boolean
            Get
                Return Me.emailTypeFieldSpecified
            End Get
            Set
                Me.emailTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumberOfBounces() As Integer
            Get
                Return Me.numberOfBouncesField
            End Get
            Set
                Me.numberOfBouncesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberOfBouncesSpecified() As Boolean
            Get
                ' Reading this flag before NumberOfBounces is the way to know whether the count
                ' came from the service or is the default 0.
                Return Me.numberOfBouncesFieldSpecified
            End Get
            Set
                Me.numberOfBouncesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnsubDate() As Date
            Get
                Return Me.unsubDateField
            End Get
            Set
                Me.unsubDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UnsubDateSpecified() As Boolean
            Get
                ' After deserialization this is True only when the response carried UnsubDate.
                Return Me.unsubDateFieldSpecified
            End Get
            Set
                Me.unsubDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnsubReason() As String
            Get
                Return Me.unsubReasonField
            End Get
            Set
                Me.unsubReasonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                ' Stores the string exactly as given, including any surrounding spaces or mixed
                ' case.
                Me.emailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubscriberStatus() As SubStatus
            Get
                Return Me.subscriberStatusField
            End Get
            Set
                Me.subscriberStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SubscriberStatusSpecified() As Boolean
            Get
                Return Me.subscriberStatusFieldSpecified
            End Get
            Set
                Me.subscriberStatusFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DataProfileValues() As ETWSAttribute()
            Get
                ' Returns the stored array reference itself, not a copy. Changing elements of the
                ' returned array changes this Subscriber's data without going through the setter.
                Return Me.dataProfileValuesField
            End Get
            Set
                ' Keeps the caller's array rather than a copy, so later edits the caller makes to
                ' that array show up in this object too.
                Me.dataProfileValuesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Lists() As SubscriberList()
            Get
                Return Me.listsField
            End Get
            Set
                ' Assigning Nothing removes every list membership from the next serialized
                ' request, because the Lists wrapper element is then omitted.
                Me.listsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class SubscriberList
        Inherits ETWSObject
        
        ''' <summary>
        ''' Each membership entry holds its own email type and flag, so entries under one
        ''' Subscriber's Lists can carry different values.
        ''' </summary>
        Private emailTypeField As EmailType
        
        Private emailTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Per-membership status, written only when SubscriberStatusSpecified is True. It is
        ''' independent of the status on the owning Subscriber.
        ''' </summary>
        Private subscriberStatusField As SubStatus
        
        Private subscriberStatusFieldSpecified As Boolean
        
        ''' <summary>
        ''' JoinType is a free string rather than an enum, so any text is accepted here and written
        ''' unchanged.
        ''' </summary>
        Private joinTypeField As String
        
        ''' <summary>
        ''' Optional date; meaningful only while ModifiedDateSpecified is True, and Date.MinValue
        ''' until set.
        ''' </summary>
        Private modifiedDateField As Date
        
        Private modifiedDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer with its own flag, so a ModifiedBy of 0 is sent only when ModifiedBySpecified is
        ''' True.
        ''' </summary>
        Private modifiedByField As Integer
        
        Private modifiedByFieldSpecified As Boolean
        
        ''' <summary>
        ''' Membership-level unsubscribe date, separate from Subscriber.UnsubDate; the two are not
        ''' kept consistent by this code.
        ''' </summary>
        Private unsubDateField As Date
        
        Private unsubDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' No flag; Nothing leaves UnsubReason out.
        ''' </summary>
        Private unsubReasonField As String
        
        '''<remarks/>
        Public Property EmailType() As EmailType
            Get
                Return Me.emailTypeField
            End Get
            Set
                Me.emailTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmailTypeSpecified() As Boolean
            Get
                Return Me.emailTypeFieldSpecified
            End Get
            Set
                Me.emailTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubscriberStatus() As SubStatus
            Get
                Return Me.subscriberStatusField
            End Get
            Set
                Me.subscriberStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SubscriberStatusSpecified() As Boolean
            Get
                Return Me.subscriberStatusFieldSpecified
            End Get
            Set
                Me.subscriberStatusFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property JoinType() As String
            Get
                Return Me.joinTypeField
            End Get
            Set
                Me.joinTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ModifiedDate() As Date
            Get
                Return Me.modifiedDateField
            End Get
            Set
                Me.modifiedDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ModifiedDateSpecified() As Boolean
            Get
                Return Me.modifiedDateFieldSpecified
            End Get
            Set
                ' Set by the serializer when a response includes ModifiedDate; a caller building a
                ' request must set it by hand.
                Me.modifiedDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ModifiedBy() As Integer
            Get
                Return Me.modifiedByField
            End Get
            Set
                Me.modifiedByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ModifiedBySpecified() As Boolean
            Get
                Return Me.modifiedByFieldSpecified
            End Get
            Set
                Me.modifiedByFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnsubDate() As Date
            Get
                Return Me.unsubDateField
            End Get
            Set
                Me.unsubDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UnsubDateSpecified() As Boolean
            Get
                Return Me.unsubDateFieldSpecified
            End Get
            Set
                Me.unsubDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnsubReason() As String
            Get
                Return Me.unsubReasonField
            End Get
            Set
                Me.unsubReasonField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class MasterUnsub
        Inherits ETWSObject
        
        ''' <summary>
        ''' Holds the address as plain text. No property here links a MasterUnsub to a Subscriber
        ''' object.
        ''' </summary>
        Private emailAddressField As String
        
        ''' <summary>
        ''' Reason and Name are plain strings with no flags; each is omitted from the XML when
        ''' Nothing.
        ''' </summary>
        Private reasonField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' Starts as Date.MinValue and is sent only when UnsubDateSpecified is True.
        ''' </summary>
        Private unsubDateField As Date
        
        Private unsubDateFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Reason() As String
            Get
                Return Me.reasonField
            End Get
            Set
                Me.reasonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnsubDate() As Date
            Get
                Return Me.unsubDateField
            End Get
            Set
                ' Any Date is accepted, including ones later than the current time.
                Me.unsubDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UnsubDateSpecified() As Boolean
            Get
                Return Me.unsubDateFieldSpecified
            End Get
            Set
                ' Raising this flag without setting UnsubDate sends Date.MinValue.
                Me.unsubDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Group))>  _
    Public Class List
        Inherits ETWSObject
        
        ''' <summary>
        ''' List also accepts Group through its XmlInclude, so a member declared as List can
        ''' serialize a Group instance with the derived type marked in the XML.
        ''' </summary>
        Private nameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' The list's type as an enum with a flag; TypeSpecified False leaves the type out of the
        ''' request.
        ''' </summary>
        Private typeField As ListType
        
        Private typeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional date, like the other timestamps: Date.MinValue until assigned and sent only
        ''' when its flag is True.
        ''' </summary>
        Private lastModifiedField As Date
        
        Private lastModifiedFieldSpecified As Boolean
        
        ''' <summary>
        ''' User or account reference stored as a bare Integer, with nothing here resolving it to an
        ''' object.
        ''' </summary>
        Private lastModifiedByField As Integer
        
        Private lastModifiedByFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each count has its own value and flag. Nothing here keeps SubscriberCount equal to the
        ''' sum of ActiveCount, HeldCount, BounceCount and UnsubCount, and a response may fill some
        ''' counts and not others.
        ''' </summary>
        Private subscriberCountField As Integer
        
        Private subscriberCountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Valid only when ActiveCountSpecified is True; otherwise the 0 here is just the default.
        ''' </summary>
        Private activeCountField As Integer
        
        Private activeCountFieldSpecified As Boolean
        
        Private heldCountField As Integer
        
        Private heldCountFieldSpecified As Boolean
        
        Private bounceCountField As Integer
        
        Private bounceCountFieldSpecified As Boolean
        
        Private unsubCountField As Integer
        
        Private unsubCountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Creation time, Date.MinValue until filled; check CreateDateSpecified before relying on
        ''' it.
        ''' </summary>
        Private createDateField As Date
        
        Private createDateFieldSpecified As Boolean
        
        Private createdByField As Integer
        
        Private createdByFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same pattern; a response without this element leaves both the date and its flag at their
        ''' defaults.
        ''' </summary>
        Private lastDateTimeSentToField As Date
        
        Private lastDateTimeSentToFieldSpecified As Boolean
        
        Private lastRefreshField As Date
        
        Private lastRefreshFieldSpecified As Boolean
        
        ''' <summary>
        ''' Folder reference by ID. A FolderID of 0 goes out only when FolderIDSpecified is True;
        ''' otherwise the element is omitted.
        ''' </summary>
        Private folderIDField As Integer
        
        Private folderIDFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum with a flag; SubConfirmSpecified False omits the element rather than sending the
        ''' enum member with value 0.
        ''' </summary>
        Private subConfirmField As OptInType
        
        Private subConfirmFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Type() As ListType
            Get
                Return Me.typeField
            End Get
            Set
                ' Changing Type does not raise TypeSpecified; set both for the value to be sent.
                Me.typeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TypeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastModified() As Date
            Get
                Return Me.lastModifiedField
            End Get
            Set
                Me.lastModifiedField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedSpecified() As Boolean
            Get
                Return Me.lastModifiedFieldSpecified
            End Get
            Set
                Me.lastModifiedFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastModifiedBy() As Integer
            Get
                Return Me.lastModifiedByField
            End Get
            Set
                Me.lastModifiedByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastModifiedBySpecified() As Boolean
            Get
                Return Me.lastModifiedByFieldSpecified
            End Get
            Set
                Me.lastModifiedByFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubscriberCount() As Integer
            Get
                Return Me.subscriberCountField
            End Get
            Set
                ' Setting a count in a request is possible but only has effect if
                ' SubscriberCountSpecified is also True.
                Me.subscriberCountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SubscriberCountSpecified() As Boolean
            Get
                Return Me.subscriberCountFieldSpecified
            End Get
            Set
                Me.subscriberCountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ActiveCount() As Integer
            Get
                Return Me.activeCountField
            End Get
            Set
                Me.activeCountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ActiveCountSpecified() As Boolean
            Get
                Return Me.activeCountFieldSpecified
            End Get
            Set
                Me.activeCountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HeldCount() As Integer
            Get
                Return Me.heldCountField
            End Get
            Set
                Me.heldCountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HeldCountSpecified() As Boolean
            Get
                Return Me.heldCountFieldSpecified
            End Get
            Set
                Me.heldCountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BounceCount() As Integer
            Get
                Return Me.bounceCountField
            End Get
            Set
                Me.bounceCountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BounceCountSpecified() As Boolean
            Get
                Return Me.bounceCountFieldSpecified
            End Get
            Set
                Me.bounceCountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnsubCount() As Integer
            Get
                Return Me.unsubCountField
            End Get
            Set
                Me.unsubCountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UnsubCountSpecified() As Boolean
            Get
                Return Me.unsubCountFieldSpecified
            End Get
            Set
                Me.unsubCountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateDate() As Date
            Get
                Return Me.createDateField
            End Get
            Set
                Me.createDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreateDateSpecified() As Boolean
            Get
                Return Me.createDateFieldSpecified
            End Get
            Set
                Me.createDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreatedBy() As Integer
            Get
                Return Me.createdByField
            End Get
            Set
                Me.createdByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreatedBySpecified() As Boolean
            Get
                Return Me.createdByFieldSpecified
            End Get
            Set
                Me.createdByFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastDateTimeSentTo() As Date
            Get
                Return Me.lastDateTimeSentToField
            End Get
            Set
                Me.lastDateTimeSentToField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastDateTimeSentToSpecified() As Boolean
            Get
                Return Me.lastDateTimeSentToFieldSpecified
            End Get
            Set
                Me.lastDateTimeSentToFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastRefresh() As Date
            Get
                Return Me.lastRefreshField
            End Get
            Set
                Me.lastRefreshField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LastRefreshSpecified() As Boolean
            Get
                Return Me.lastRefreshFieldSpecified
            End Get
            Set
                Me.lastRefreshFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FolderID() As Integer
            Get
                Return Me.folderIDField
            End Get
            Set
                ' Stores the ID without checking it against any folder.
                Me.folderIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FolderIDSpecified() As Boolean
            Get
                Return Me.folderIDFieldSpecified
            End Get
            Set
                Me.folderIDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubConfirm() As OptInType
            Get
                Return Me.subConfirmField
            End Get
            Set
                Me.subConfirmField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SubConfirmSpecified() As Boolean
            Get
                Return Me.subConfirmFieldSpecified
            End Get
            Set
                ' The last flag in List. The serializer takes List's elements from its properties,
                ' so adding or moving a property can change the XML this class produces.
                Me.subConfirmFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class Group
        Inherits List
        
        ''' <summary>
        ''' Group extends List, so a serialized Group carries all of List's elements plus these. It
        ''' can be passed wherever a List or ETWSObject is expected.
        ''' </summary>
        Private criteriaDescriptionField As String
        
        ''' <summary>
        ''' Enum with a flag; GroupTypeSpecified False omits it.
        ''' </summary>
        Private groupTypeField As GroupTypes
        
        Private groupTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nth, Qty and QtyType each have their own flag. Setting Nth without NthSpecified sends
        ''' nothing for it.
        ''' </summary>
        Private nthField As Integer
        
        Private nthFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference to another list by ID, stored as a bare Integer; 0 is sent only if
        ''' ParentListIDSpecified is True.
        ''' </summary>
        Private parentListIDField As Integer
        
        Private parentListIDFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer with a flag. Example: Qty set to 100 with QtySpecified False produces no Qty
        ''' element at all.
        ''' </summary>
        Private qtyField As Integer
        
        Private qtyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum paired with Qty by name only; nothing here requires QtyType to be set when Qty is.
        ''' </summary>
        Private qtyTypeField As QuantityTypes
        
        Private qtyTypeFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property CriteriaDescription() As String
            Get
                Return Me.criteriaDescriptionField
            End Get
            Set
                Me.criteriaDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GroupType() As GroupTypes
            Get
                Return Me.groupTypeField
            End Get
            Set
                Me.groupTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GroupTypeSpecified() As Boolean
            Get
                Return Me.groupTypeFieldSpecified
            End Get
            Set
                Me.groupTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Nth() As Integer
            Get
                Return Me.nthField
            End Get
            Set
                Me.nthField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NthSpecified() As Boolean
            Get
                Return Me.nthFieldSpecified
            End Get
            Set
                Me.nthFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ParentListID() As Integer
            Get
                Return Me.parentListIDField
            End Get
            Set
                ' Accepts any Integer, including this Group's own ID; no relationship check
                ' happens here.
                Me.parentListIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ParentListIDSpecified() As Boolean
            Get
                Return Me.parentListIDFieldSpecified
            End Get
            Set
                Me.parentListIDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Qty() As Integer
            Get
                Return Me.qtyField
            End Get
            Set
                Me.qtyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property QtySpecified() As Boolean
            Get
                Return Me.qtyFieldSpecified
            End Get
            Set
                Me.qtyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property QtyType() As QuantityTypes
            Get
                Return Me.qtyTypeField
            End Get
            Set
                Me.qtyTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property QtyTypeSpecified() As Boolean
            Get
                Return Me.qtyTypeFieldSpecified
            End Get
            Set
                ' The last Group flag; like every flag here, XmlIgnore keeps it out of the XML.
                Me.qtyTypeFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.exacttarget.com/ETWS/")>  _
    Public Class Import
        Inherits ETWSObject
        
        ''' <summary>
        ''' Target list by ID, optional through ListIDSpecified, so an Import can be sent without
        ''' naming a list.
        ''' </summary>
        Private listIDField As Integer
        
        Private listIDFieldSpecified As Boolean
        
        ''' <summary>
        ''' FileName and EmailAddress are plain strings with no flags; each is omitted when Nothing.
        ''' </summary>
        Private fileNameField As String
        
        Private emailAddressField As String
        
        ''' <summary>
        ''' Enum with a flag; leaving FileTypeSpecified False sends no file type.
        ''' </summary>
        Private fileTypeField As ImportFileType
        
        Private fileTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Even this Boolean has a flag. With ColumnHeadingsSpecified False the element is left out
        ''' entirely, which is not the same as sending false.
        ''' </summary>
        Private columnHeadingsField As Boolean
        
        Private columnHeadingsFieldSpecified As Boolean
        
        ''' <summary>
        ''' String array serialized as a wrapper with one item per entry, in array order. Nothing is
        ''' omitted, while a zero-length array gives an empty wrapper.
        ''' </summary>
        Private fieldMappingsField() As String
        
        ''' <summary>
        ''' Another string array, handled the same way as FieldMappings and just as independent of
        ''' it.
        ''' </summary>
        Private autosortDomainsField() As String
        
        ''' <summary>
        ''' Enum with a flag; UpdateModeSpecified False omits it.
        ''' </summary>
        Private updateModeField As UpdateMode
        
        Private updateModeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum choice with a flag; no key material is held in this class.
        ''' </summary>
        Private encryptFormatField As EncryptFormat
        
        Private encryptFormatFieldSpecified As Boolean
        
        ''' <summary>
        ''' Boolean with a flag; RunSync False is sent only when RunSyncSpecified is True.
        ''' </summary>
        Private runSyncField As Boolean
        
        Private runSyncFieldSpecified As Boolean
        
        ''' <summary>
        ''' A separate identifier from the inherited ID, with its own flag. Both can appear in the
        ''' same XML.
        ''' </summary>
        Private importIDField As Integer
        
        Private importIDFieldSpecified As Boolean
        
        ''' <summary>
        ''' Status enum with a flag; after reading, ImportStatusSpecified shows whether the response
        ''' included a status.
        ''' </summary>
        Private importStatusField As AsyncStatus
        
        Private importStatusFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property ListID() As Integer
            Get
                Return Me.listIDField
            End Get
            Set
                Me.listIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ListIDSpecified() As Boolean
            Get
                Return Me.listIDFieldSpecified
            End Get
            Set
                Me.listIDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FileType() As ImportFileType
            Get
                Return Me.fileTypeField
            End Get
            Set
                Me.fileTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FileTypeSpecified() As Boolean
            Get
                Return Me.fileTypeFieldSpecified
            End Get
            Set
                Me.fileTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ColumnHeadings() As Boolean
            Get
                Return Me.columnHeadingsField
            End Get
            Set
                Me.columnHeadingsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ColumnHeadingsSpecified() As Boolean
            Get
                Return Me.columnHeadingsFieldSpecified
            End Get
            Set
                Me.columnHeadingsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FieldMappings() As String()
            Get
                ' Returns the stored array reference, so edits through it change this Import
                ' directly.
                Return Me.fieldMappingsField
            End Get
            Set
                ' Keeps the caller's array without copying it.
                Me.fieldMappingsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AutosortDomains() As String()
            Get
                Return Me.autosortDomainsField
            End Get
            Set
                Me.autosortDomainsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UpdateMode() As UpdateMode
            Get
                Return Me.updateModeField
            End Get
            Set
                Me.updateModeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UpdateModeSpecified() As Boolean
            Get
                Return Me.updateModeFieldSpecified
            End Get
            Set
                Me.updateModeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EncryptFormat() As EncryptFormat
            Get
                Return Me.encryptFormatField
            End Get
            Set
                Me.encryptFormatField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EncryptFormatSpecified() As Boolean
            Get
                Return Me.encryptFormatFieldSpecified
            End Get
            Set
                Me.encryptFormatFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RunSync() As Boolean
            Get
                Return Me.runSyncField
            End Get
            Set
                ' Setting RunSync alone sends nothing; RunSyncSpecified must also be True.
                Me.runSyncField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RunSyncSpecified() As Boolean
            Get
                Return Me.runSyncFieldSpecified
            End Get
            Set
                Me.runSyncFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImportID() As Integer
            Get
                Return Me.importIDField
            End Get
            Set
                Me.importIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImportIDSpecified() As Boolean
            Get
                Return Me.importIDFieldSpecified
            End Get
            Set
                Me.importIDFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImportStatus() As AsyncStatus
            Get
                Return Me.importStatusField
            End Get
            Set
                ' Overwrites the status with no ordering check between status values.
                Me.importStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImportStatusSpecified() As Boolean
            Get
                Return Me.importStatusFieldSpecified
            End Get
            Set
                ' The last accessor in this namespace; like every Specified setter here, it only
                ' records whether the paired value is sent.
                Me.importStatusFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
