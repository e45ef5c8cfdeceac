' Defines the shared base type for the record and request objects exchanged with the remote SOAP
' API. It holds three string properties that are written as XML attributes, plus the list of
' subclasses the XmlSerializer must know about. A property or array declared as CvObject may hold
' any of those subclasses at run time. The XmlInclude list is what lets the serializer write an
' xsi:type marker naming the actual subclass, and read it back into that subclass.
' SendEmailRequest.RecipientId in Reference.vb is one such array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CVENT

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CvConversionRate)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Invitee)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType([Event])), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MeetingRequest)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType([UserGroup])), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType([UserRole])), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CvAnswer)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Survey)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Respondent)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Response)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RFP)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Approver)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EMarketingEmailHistory)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DistributionList)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Campaign)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Speaker)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SessionRegInvitee)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DeleteApprover)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EventQuestion)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EventParameters)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EventDetail)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BudgetItem)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TableAssignment)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SurveyEmailHistory)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Travel)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AppointmentAttendee)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Appointment)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EventEmailHistory)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Registration)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Guest)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RFPParameters)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Supplier)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RateHistory)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SupplierProposal)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Proposal)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SupplierRFP)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SurveyQuestion)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EventCards)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Budget)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Transaction)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MeetingRequestUser)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(User)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactGroup)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DistributionListDetail)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Contact))>  _
    Partial Public Class CvObject

        ''' <summary>
        ''' Backing store for Id, and Nothing until assigned, like the other two fields.
        ''' XmlSerializer leaves a Nothing string attribute out of the XML entirely rather than
        ''' writing an empty value, so an unset Id produces no Id attribute at all.
        ''' </summary>
        Private idField As String

        Private messageIdField As String

        Private transactionIDField As String

        ''' <summary>
        ''' XmlAttribute writes each of these three properties as an attribute on the element of
        ''' whichever subclass is being serialized, not as a child element. Renaming a property
        ''' therefore renames the attribute on the wire, because no explicit attribute name is
        ''' given.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                ' The setter does no validation or trimming. Whatever the deserializer reads,
                ' including an empty string, is stored exactly as received.
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MessageId() As String
            Get
                Return Me.messageIdField
            End Get
            Set
                Me.messageIdField = value
            End Set
        End Property

        ''' <summary>
        ''' The attribute name keeps the uppercase ID spelling of the property. XML attribute names
        ''' are matched case-sensitively, so changing it to TransactionId would stop existing values
        ''' from round-tripping.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property TransactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
    End Class
End Namespace
