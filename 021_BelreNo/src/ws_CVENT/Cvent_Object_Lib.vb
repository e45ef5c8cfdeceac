' Defines the XML shapes that XmlSerializer maps to and from service messages: a currency
' conversion rate, an invitee with its answers and link details, and an event with its products
' and custom fields. Each class keeps plain state in private fields behind pass-through
' properties. The serializer reads the attributes on those properties to decide whether a value is
' written as an XML attribute or as repeated child elements. Value-type members that may be absent
' have a companion Boolean Specified property, which the serializer checks when writing and sets
' when reading, so callers must set it together with the value. Detail classes nest inside the
' top-level ones, and all of them share one XML namespace, so every element resolves against the
' same schema.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices

Namespace ws_CVENT

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class CvConversionRate
    Inherits BelreNo.ws_CVENT.CvObject
    
    ''' <summary>
    ''' CvConversionRate extends CvObject and adds only serializable state. Every value in it is
    ''' written as an XML attribute of its element, so it produces no child elements. String fields
    ''' start as Nothing, and XmlSerializer leaves out a Nothing string attribute entirely, while an
    ''' empty string is written as an empty attribute. SerializableAttribute also lets runtime
    ''' formatters copy these private fields, including the Specified flags, apart from the XML
    ''' mapping.
    ''' </summary>
    Private conversionRateIdField As String
    
    Private baseCurrencyNameField As String
    
    Private baseCurrencyCodeField As String
    
    Private currencyNameField As String
    
    Private currencyCodeField As String
    
    ''' <summary>
    ''' Starts at -1 to match the DefaultValue on ConversionRate, so a new object writes no
    ''' ConversionRate attribute. When reading, a missing attribute leaves the field at -1, which is
    ''' how a caller can tell that the rate was absent. For example, setting 1.25 writes
    ''' ConversionRate="1.25", while setting -1 writes nothing.
    ''' </summary>
    Private conversionRateField As Decimal = -1D
    
    ''' <summary>
    ''' A Boolean cannot be Nothing, so Current is paired with currentFieldSpecified. This keeps
    ''' "False" and "not sent" distinguishable in both directions.
    ''' </summary>
    Private currentField As Boolean
    
    Private currentFieldSpecified As Boolean
    
    ''' <summary>
    ''' Each date below has its own Specified flag. A Date that was never assigned holds
    ''' Date.MinValue, and leaving its flag False keeps that placeholder out of the XML.
    ''' </summary>
    Private startDateField As Date
    
    Private startDateFieldSpecified As Boolean
    
    Private endDateField As Date
    
    Private endDateFieldSpecified As Boolean
    
    Private createdDateField As Date
    
    Private createdDateFieldSpecified As Boolean
    
    Private lastModifiedDateField As Date
    
    Private lastModifiedDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' Written as the ConversionRateId attribute, named after the property because the attribute
    ''' declares no name. Renaming the property renames the XML attribute, and the data would no
    ''' longer match the service schema.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ConversionRateId() As String
        Get
            ' DebuggerStepThrough on the class makes the debugger step over this getter and every
            ' other accessor in the class.
            Return Me.conversionRateIdField
        End Get
        Set
            Me.conversionRateIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BaseCurrencyName() As String
        Get
            Return Me.baseCurrencyNameField
        End Get
        Set
            Me.baseCurrencyNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BaseCurrencyCode() As String
        Get
            Return Me.baseCurrencyCodeField
        End Get
        Set
            Me.baseCurrencyCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CurrencyName() As String
        Get
            Return Me.currencyNameField
        End Get
        Set
            Me.currencyNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CurrencyCode() As String
        Get
            Return Me.currencyCodeField
        End Get
        Set
            Me.currencyCodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DefaultValue makes XmlSerializer skip the attribute whenever the value equals -1, and the
    ''' field initializer keeps new objects at that default. If one is changed without the other,
    ''' new objects start sending a rate of -1, or an unset rate is no longer left out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(GetType(Decimal), "-1")>  _
    Public Property ConversionRate() As Decimal
        Get
            Return Me.conversionRateField
        End Get
        Set
            Me.conversionRateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Setting Current alone sends nothing; CurrentSpecified must also be True. For example,
    ''' Current = True with CurrentSpecified False produces no Current attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Current() As Boolean
        Get
            Return Me.currentField
        End Get
        Set
            Me.currentField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer recognises the Current plus
    ''' Specified naming pattern, consults the flag before writing Current, and sets it to True when
    ''' it reads a Current attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CurrentSpecified() As Boolean
        Get
            Return Me.currentFieldSpecified
        End Get
        Set
            Me.currentFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an xs:dateTime attribute only when StartDateSpecified is True. After
    ''' deserialising, check StartDateSpecified before using StartDate, because an absent attribute
    ''' leaves the field at Date.MinValue.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StartDate() As Date
        Get
            Return Me.startDateField
        End Get
        Set
            Me.startDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property StartDateSpecified() As Boolean
        Get
            Return Me.startDateFieldSpecified
        End Get
        Set
            Me.startDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing in this class ties EndDate to StartDate, so an end earlier than the start is stored
    ''' and sent unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EndDate() As Date
        Get
            Return Me.endDateField
        End Get
        Set
            Me.endDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EndDateSpecified() As Boolean
        Get
            Return Me.endDateFieldSpecified
        End Get
        Set
            Me.endDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same Specified pairing as StartDate. An outgoing object that leaves
    ''' CreatedDateSpecified False sends no creation date, even if CreatedDate was assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CreatedDate() As Date
        Get
            Return Me.createdDateField
        End Get
        Set
            Me.createdDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CreatedDateSpecified() As Boolean
        Get
            Return Me.createdDateFieldSpecified
        End Get
        Set
            Me.createdDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Also gated by its own flag, so an incoming object whose LastModifiedDateSpecified is False
    ''' had no such attribute, and the Date value should be ignored.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LastModifiedDate() As Date
        Get
            Return Me.lastModifiedDateField
        End Get
        Set
            Me.lastModifiedDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LastModifiedDateSpecified() As Boolean
        Get
            Return Me.lastModifiedDateFieldSpecified
        End Get
        Set
            Me.lastModifiedDateFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class Invitee
    Inherits BelreNo.ws_CVENT.CvObject
    
    ''' <summary>
    ''' Invitee extends CvObject. Its three detail arrays become repeated child elements, and every
    ''' other member becomes an attribute of the Invitee element. The arrays start as Nothing, which
    ''' the serializer writes as no child elements at all.
    ''' </summary>
    Private internalInfoDetailField() As InternalInfoDetail
    
    Private regretSurveyDetailField() As RegretSurveyDetail
    
    Private belbenixDetailField() As BelbenixDetail
    
    ''' <summary>
    ''' The targeted list id and name are separate free strings; nothing in this class checks that
    ''' they refer to the same list.
    ''' </summary>
    Private targetedListIdField As String
    
    Private targetedListNameField As String
    
    Private contactIdField As String
    
    Private sourceIdField As String
    
    Private firstNameField As String
    
    Private lastNameField As String
    
    Private companyField As String
    
    Private titleField As String
    
    Private emailAddressField As String
    
    Private cCEmailAddressField As String
    
    Private workPhoneField As String
    
    ''' <summary>
    ''' A Boolean needs participantFieldSpecified alongside it so that an unsent Participant is not
    ''' confused with False.
    ''' </summary>
    Private participantField As Boolean
    
    Private participantFieldSpecified As Boolean
    
    Private eventIdField As String
    
    Private eventCodeField As String
    
    Private eventTitleField As String
    
    Private eventStartDateField As Date
    
    Private eventStartDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' Paired with statusFieldSpecified. The serializer writes Status only while StatusSpecified is
    ''' True, so an object holding the type's default value sends no Status unless the flag is set.
    ''' </summary>
    Private statusField As InviteeStatus
    
    Private statusFieldSpecified As Boolean
    
    Private internalNoteField As String
    
    Private confirmationNumberField As String
    
    Private referenceIdField As String
    
    ''' <summary>
    ''' Each remaining date has its own Specified flag, and an unread date stays at Date.MinValue.
    ''' </summary>
    Private lastModifiedDateField As Date
    
    Private lastModifiedDateFieldSpecified As Boolean
    
    Private originalResponseDateField As Date
    
    Private originalResponseDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' A named XmlElement with no wrapper writes each array item as its own InternalInfoDetail
    ''' child directly under Invitee. When reading, all such siblings are gathered back into this
    ''' array. For example, two answers produce two InternalInfoDetail elements; a Nothing array
    ''' produces none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("InternalInfoDetail")>  _
    Public Property InternalInfoDetail() As InternalInfoDetail()
        Get
            Return Me.internalInfoDetailField
        End Get
        Set
            Me.internalInfoDetailField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Child elements are written in the order these three arrays are declared: InternalInfoDetail,
    ''' then RegretSurveyDetail, then BelbenixDetail. Moving a property changes the element order in
    ''' the output.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegretSurveyDetail")>  _
    Public Property RegretSurveyDetail() As RegretSurveyDetail()
        Get
            Return Me.regretSurveyDetailField
        End Get
        Set
            Me.regretSurveyDetailField = value
        End Set
    End Property
    
    ''' <summary>
    ''' BelbenixDetail is the same type that Event uses, so changing that class changes both the
    ''' Invitee and the Event XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("BelbenixDetail")>  _
    Public Property BelbenixDetail() As BelbenixDetail()
        Get
            Return Me.belbenixDetailField
        End Get
        Set
            Me.belbenixDetailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TargetedListId() As String
        Get
            Return Me.targetedListIdField
        End Get
        Set
            Me.targetedListIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TargetedListName() As String
        Get
            Return Me.targetedListNameField
        End Get
        Set
            Me.targetedListNameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' ContactId and SourceId are opaque strings passed through unchanged; no lookup or format
    ''' check happens here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ContactId() As String
        Get
            Return Me.contactIdField
        End Get
        Set
            Me.contactIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SourceId() As String
        Get
            Return Me.sourceIdField
        End Get
        Set
            Me.sourceIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FirstName() As String
        Get
            Return Me.firstNameField
        End Get
        Set
            Me.firstNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LastName() As String
        Get
            Return Me.lastNameField
        End Get
        Set
            Me.lastNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Company() As String
        Get
            Return Me.companyField
        End Get
        Set
            Me.companyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Title() As String
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No format check is done. Any string, including an empty one, is stored and written exactly
    ''' as given.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EmailAddress() As String
        Get
            Return Me.emailAddressField
        End Get
        Set
            Me.emailAddressField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The XML attribute is named CCEmailAddress after the property; the lower-cased field name
    ''' never reaches the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CCEmailAddress() As String
        Get
            Return Me.cCEmailAddressField
        End Get
        Set
            Me.cCEmailAddressField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property WorkPhone() As String
        Get
            Return Me.workPhoneField
        End Get
        Set
            Me.workPhoneField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written only while ParticipantSpecified is True. For example, Participant = False with the
    ''' flag True writes Participant="false", while the flag False writes nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Participant() As Boolean
        Get
            Return Me.participantField
        End Get
        Set
            Me.participantField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ParticipantSpecified() As Boolean
        Get
            Return Me.participantFieldSpecified
        End Get
        Set
            Me.participantFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' These event identity values travel on the Invitee as plain attributes. Nothing here keeps
    ''' them in step with an Event object that has the same id.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventId() As String
        Get
            Return Me.eventIdField
        End Get
        Set
            Me.eventIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventCode() As String
        Get
            Return Me.eventCodeField
        End Get
        Set
            Me.eventCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventTitle() As String
        Get
            Return Me.eventTitleField
        End Get
        Set
            Me.eventTitleField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Gated by EventStartDateSpecified in the same way as the Event class's start date, but the
    ''' two are stored separately.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventStartDate() As Date
        Get
            Return Me.eventStartDateField
        End Get
        Set
            Me.eventStartDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EventStartDateSpecified() As Boolean
        Get
            Return Me.eventStartDateFieldSpecified
        End Get
        Set
            Me.eventStartDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Status is not written unless StatusSpecified is also set to True. When reading, the flag
    ''' becomes True only if a Status attribute was present.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Status() As InviteeStatus
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property StatusSpecified() As Boolean
        Get
            Return Me.statusFieldSpecified
        End Get
        Set
            Me.statusFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property InternalNote() As String
        Get
            Return Me.internalNoteField
        End Get
        Set
            Me.internalNoteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Held as a string, so leading zeros and letters come through a round trip unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ConfirmationNumber() As String
        Get
            Return Me.confirmationNumberField
        End Get
        Set
            Me.confirmationNumberField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ReferenceId() As String
        Get
            Return Me.referenceIdField
        End Get
        Set
            Me.referenceIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LastModifiedDate() As Date
        Get
            Return Me.lastModifiedDateField
        End Get
        Set
            Me.lastModifiedDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LastModifiedDateSpecified() As Boolean
        Get
            Return Me.lastModifiedDateFieldSpecified
        End Get
        Set
            Me.lastModifiedDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' OriginalResponseDate and LastModifiedDate are independent values; neither is derived from or
    ''' checked against the other.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property OriginalResponseDate() As Date
        Get
            Return Me.originalResponseDateField
        End Get
        Set
            Me.originalResponseDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property OriginalResponseDateSpecified() As Boolean
        Get
            Return Me.originalResponseDateFieldSpecified
        End Get
        Set
            Me.originalResponseDateFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class InternalInfoDetail
    
    ''' <summary>
    ''' InternalInfoDetail does not inherit CvObject; it is a plain nested record. Its answers are
    ''' an array of strings written as repeated AnswerText elements, while the question is an
    ''' attribute, so one question can carry several answers.
    ''' </summary>
    Private answerTextField() As String
    
    Private questionTextField As String
    
    ''' <summary>
    ''' For example, AnswerText = {"A", "B"} writes two AnswerText child elements holding A and B,
    ''' in array order. The serializer escapes element text, so characters such as &lt; are stored
    ''' and returned as typed.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("AnswerText")>  _
    Public Property AnswerText() As String()
        Get
            Return Me.answerTextField
        End Get
        Set
            Me.answerTextField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A single attribute per detail; the question text is not repeated for each answer.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionText() As String
        Get
            Return Me.questionTextField
        End Get
        Set
            Me.questionTextField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class RegretSurveyDetail
    
    ''' <summary>
    ''' Holds one survey question with two kinds of answer: plain answer strings and structured
    ''' EventAnswer records. Both are child elements, written with the AnswerText elements first and
    ''' then the EventAnswer elements, following declaration order.
    ''' </summary>
    Private answerTextField() As String
    
    Private eventAnswerField() As EventAnswer
    
    Private questionIdField As String
    
    Private questionCodeField As String
    
    Private surveyTypeField As String
    
    Private questionTextField As String
    
    <System.Xml.Serialization.XmlElementAttribute("AnswerText")>  _
    Public Property AnswerText() As String()
        Get
            Return Me.answerTextField
        End Get
        Set
            Me.answerTextField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each EventAnswer item becomes its own EventAnswer child element, so the element count equals
    ''' the array length.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("EventAnswer")>  _
    Public Property EventAnswer() As EventAnswer()
        Get
            Return Me.eventAnswerField
        End Get
        Set
            Me.eventAnswerField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The id, code, survey type and text are all free strings; SurveyType is not restricted to a
    ''' fixed set of values here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionId() As String
        Get
            Return Me.questionIdField
        End Get
        Set
            Me.questionIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionCode() As String
        Get
            Return Me.questionCodeField
        End Get
        Set
            Me.questionCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SurveyType() As String
        Get
            Return Me.surveyTypeField
        End Get
        Set
            Me.surveyTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionText() As String
        Get
            Return Me.questionTextField
        End Get
        Set
            Me.questionTextField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class EventAnswer
    
    ''' <summary>
    ''' Each part of an answer is a separate string attribute. None is required, and any part left
    ''' as Nothing is simply absent from the element.
    ''' </summary>
    Private answerPartField As String
    
    Private answerColumnField As String
    
    Private answerTextField As String
    
    Private answerOtherField As String
    
    Private answerCommentField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AnswerPart() As String
        Get
            Return Me.answerPartField
        End Get
        Set
            Me.answerPartField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AnswerColumn() As String
        Get
            Return Me.answerColumnField
        End Get
        Set
            Me.answerColumnField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This AnswerText is a single attribute on EventAnswer. The AnswerText arrays in
    ''' InternalInfoDetail and RegretSurveyDetail are elements, so the same name is an element in
    ''' one place and an attribute in another.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AnswerText() As String
        Get
            Return Me.answerTextField
        End Get
        Set
            Me.answerTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AnswerOther() As String
        Get
            Return Me.answerOtherField
        End Get
        Set
            Me.answerOtherField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AnswerComment() As String
        Get
            Return Me.answerCommentField
        End Get
        Set
            Me.answerCommentField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class BelbenixDetail
    
    ''' <summary>
    ''' Holds two string attributes only. Invitee and Event both use it for their BelbenixDetail
    ''' children.
    ''' </summary>
    Private targetField As String
    
    Private uRLField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Target() As String
        Get
            Return Me.targetField
        End Get
        Set
            Me.targetField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The attribute is named URL, in capitals, after the property. No URI parsing or validation
    ''' happens here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property URL() As String
        Get
            Return Me.uRLField
        End Get
        Set
            Me.uRLField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class [Event]
    Inherits BelreNo.ws_CVENT.CvObject
    
    ''' <summary>
    ''' Event is declared in brackets because Event is a Visual Basic keyword; the XML type name is
    ''' still Event. It extends CvObject, its five detail arrays become child elements, and every
    ''' other member is an attribute.
    ''' </summary>
    Private productDetailField() As ProductDetail
    
    Private customFieldDetailField() As CustomFieldDetail
    
    Private belbenixDetailField() As BelbenixDetail
    
    Private documentDetailField() As DocumentDetail
    
    Private targetListDetailField() As TargetListDetail
    
    ''' <summary>
    ''' The title and code are free strings, and nothing here enforces uniqueness or a format.
    ''' </summary>
    Private eventTitleField As String
    
    Private eventCodeField As String
    
    ''' <summary>
    ''' The start, end and launch dates each have their own Specified flag. An unread date stays at
    ''' Date.MinValue, and no ordering between the dates is checked.
    ''' </summary>
    Private eventStartDateField As Date
    
    Private eventStartDateFieldSpecified As Boolean
    
    Private eventEndDateField As Date
    
    Private eventEndDateFieldSpecified As Boolean
    
    Private eventLaunchDateField As Date
    
    Private eventLaunchDateFieldSpecified As Boolean
    
    Private timezoneField As String
    
    Private eventDescriptionField As String
    
    Private internalNoteField As String
    
    Private eventStatusField As String
    
    ''' <summary>
    ''' Paired with capacityFieldSpecified. Capacity = 0 with the flag True sends Capacity="0",
    ''' while the flag False sends nothing, whatever the number is.
    ''' </summary>
    Private capacityField As Integer
    
    Private capacityFieldSpecified As Boolean
    
    Private categoryField As String
    
    Private meetingRequestIdField As String
    
    ''' <summary>
    ''' The currency is a free string. It is not linked to the codes held by CvConversionRate.
    ''' </summary>
    Private currencyField As String
    
    Private planningStatusField As String
    
    ''' <summary>
    ''' Starts False to match DefaultValue(False) on Hidden, so Hidden is written only when it is
    ''' True. A missing attribute on read leaves it False. There is no Specified flag, so "absent"
    ''' and "False" cannot be told apart.
    ''' </summary>
    Private hiddenField As Boolean = False
    
    Private locationField As String
    
    ''' <summary>
    ''' The address parts are independent attributes. Empty lines stay Nothing and are left out of
    ''' the XML.
    ''' </summary>
    Private streetAddress1Field As String
    
    Private streetAddress2Field As String
    
    Private streetAddress3Field As String
    
    Private cityField As String
    
    Private stateField As String
    
    Private stateCodeField As String
    
    Private postalCodeField As String
    
    Private countryField As String
    
    Private countryCodeField As String
    
    Private phoneNumberField As String
    
    Private plannerFirstNameField As String
    
    Private plannerLastNameField As String
    
    Private plannerEmailAddressField As String
    
    Private lastModifiedDateField As Date
    
    Private lastModifiedDateFieldSpecified As Boolean
    
    Private rSVPbyDateField As Date
    
    Private rSVPbyDateFieldSpecified As Boolean
    
    Private archiveDateField As Date
    
    Private archiveDateFieldSpecified As Boolean
    
    ''' <summary>
    ''' ClosedBy is a plain string, and nothing here connects it to the archive date or the event
    ''' status.
    ''' </summary>
    Private closedByField As String
    
    ''' <summary>
    ''' A Boolean paired with its own Specified flag, so it behaves like Current on
    ''' CvConversionRate.
    ''' </summary>
    Private externalAuthenticationField As Boolean
    
    Private externalAuthenticationFieldSpecified As Boolean
    
    ''' <summary>
    ''' XmlSerializer writes child elements in the order these array properties are declared:
    ''' ProductDetail, CustomFieldDetail, BelbenixDetail, DocumentDetail, TargetListDetail. Moving a
    ''' property changes the element order in the output.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ProductDetail")>  _
    Public Property ProductDetail() As ProductDetail()
        Get
            Return Me.productDetailField
        End Get
        Set
            Me.productDetailField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Event-level custom fields. ProductDetail also carries CustomFieldDetail elements, so the
    ''' same element name appears at two depths and belongs to whichever parent contains it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CustomFieldDetail")>  _
    Public Property CustomFieldDetail() As CustomFieldDetail()
        Get
            Return Me.customFieldDetailField
        End Get
        Set
            Me.customFieldDetailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("BelbenixDetail")>  _
    Public Property BelbenixDetail() As BelbenixDetail()
        Get
            Return Me.belbenixDetailField
        End Get
        Set
            Me.belbenixDetailField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each DocumentDetail item is written as a repeated child element, and a Nothing array writes
    ''' none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DocumentDetail")>  _
    Public Property DocumentDetail() As DocumentDetail()
        Get
            Return Me.documentDetailField
        End Get
        Set
            Me.documentDetailField = value
        End Set
    End Property
    
    ''' <summary>
    ''' TargetListDetail elements are written last among Event's children, after DocumentDetail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("TargetListDetail")>  _
    Public Property TargetListDetail() As TargetListDetail()
        Get
            Return Me.targetListDetailField
        End Get
        Set
            Me.targetListDetailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventTitle() As String
        Get
            Return Me.eventTitleField
        End Get
        Set
            Me.eventTitleField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventCode() As String
        Get
            Return Me.eventCodeField
        End Get
        Set
            Me.eventCodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Sent only while EventStartDateSpecified is True; otherwise the assigned value is ignored
    ''' when writing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventStartDate() As Date
        Get
            Return Me.eventStartDateField
        End Get
        Set
            Me.eventStartDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EventStartDateSpecified() As Boolean
        Get
            Return Me.eventStartDateFieldSpecified
        End Get
        Set
            Me.eventStartDateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventEndDate() As Date
        Get
            Return Me.eventEndDateField
        End Get
        Set
            Me.eventEndDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EventEndDateSpecified() As Boolean
        Get
            Return Me.eventEndDateFieldSpecified
        End Get
        Set
            Me.eventEndDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The launch date has its own flag, separate from the start and end dates, so any subset of
    ''' the three can be sent.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventLaunchDate() As Date
        Get
            Return Me.eventLaunchDateField
        End Get
        Set
            Me.eventLaunchDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EventLaunchDateSpecified() As Boolean
        Get
            Return Me.eventLaunchDateFieldSpecified
        End Get
        Set
            Me.eventLaunchDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The zone is a free string, and the Date attributes are not adjusted to it here; any
    ''' conversion is left to the caller.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Timezone() As String
        Get
            Return Me.timezoneField
        End Get
        Set
            Me.timezoneField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventDescription() As String
        Get
            Return Me.eventDescriptionField
        End Get
        Set
            Me.eventDescriptionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property InternalNote() As String
        Get
            Return Me.internalNoteField
        End Get
        Set
            Me.internalNoteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A free string here, unlike Invitee.Status, so any status text is accepted and sent.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventStatus() As String
        Get
            Return Me.eventStatusField
        End Get
        Set
            Me.eventStatusField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written only when CapacitySpecified is True. A negative number is stored without any range
    ''' check.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Capacity() As Integer
        Get
            Return Me.capacityField
        End Get
        Set
            Me.capacityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CapacitySpecified() As Boolean
        Get
            Return Me.capacityFieldSpecified
        End Get
        Set
            Me.capacityFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Category() As String
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MeetingRequestId() As String
        Get
            Return Me.meetingRequestIdField
        End Get
        Set
            Me.meetingRequestIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Currency() As String
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PlanningStatus() As String
        Get
            Return Me.planningStatusField
        End Get
        Set
            Me.planningStatusField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DefaultValue(False) means only True values are written, as Hidden="true". Keep the field
    ''' initializer and this default in step.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(False)>  _
    Public Property Hidden() As Boolean
        Get
            Return Me.hiddenField
        End Get
        Set
            Me.hiddenField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Location is separate from the street address attributes below; nothing combines or checks
    ''' them against each other.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Location() As String
        Get
            Return Me.locationField
        End Get
        Set
            Me.locationField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StreetAddress1() As String
        Get
            Return Me.streetAddress1Field
        End Get
        Set
            Me.streetAddress1Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StreetAddress2() As String
        Get
            Return Me.streetAddress2Field
        End Get
        Set
            Me.streetAddress2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StreetAddress3() As String
        Get
            Return Me.streetAddress3Field
        End Get
        Set
            Me.streetAddress3Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property State() As String
        Get
            Return Me.stateField
        End Get
        Set
            Me.stateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' StateCode and State, like CountryCode and Country, are stored independently; no mapping
    ''' between name and code happens here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StateCode() As String
        Get
            Return Me.stateCodeField
        End Get
        Set
            Me.stateCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PostalCode() As String
        Get
            Return Me.postalCodeField
        End Get
        Set
            Me.postalCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Country() As String
        Get
            Return Me.countryField
        End Get
        Set
            Me.countryField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property CountryCode() As String
        Get
            Return Me.countryCodeField
        End Get
        Set
            Me.countryCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PhoneNumber() As String
        Get
            Return Me.phoneNumberField
        End Get
        Set
            Me.phoneNumberField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The planner's names and email address are plain strings with no format check.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PlannerFirstName() As String
        Get
            Return Me.plannerFirstNameField
        End Get
        Set
            Me.plannerFirstNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PlannerLastName() As String
        Get
            Return Me.plannerLastNameField
        End Get
        Set
            Me.plannerLastNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PlannerEmailAddress() As String
        Get
            Return Me.plannerEmailAddressField
        End Get
        Set
            Me.plannerEmailAddressField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LastModifiedDate() As Date
        Get
            Return Me.lastModifiedDateField
        End Get
        Set
            Me.lastModifiedDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LastModifiedDateSpecified() As Boolean
        Get
            Return Me.lastModifiedDateFieldSpecified
        End Get
        Set
            Me.lastModifiedDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The attribute keeps the property's exact casing, RSVPbyDate, because XML attribute names are
    ''' case-sensitive.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RSVPbyDate() As Date
        Get
            Return Me.rSVPbyDateField
        End Get
        Set
            Me.rSVPbyDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RSVPbyDateSpecified() As Boolean
        Get
            Return Me.rSVPbyDateFieldSpecified
        End Get
        Set
            Me.rSVPbyDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Gated by ArchiveDateSpecified; an unsent archive date reads back as Date.MinValue with the
    ''' flag False.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ArchiveDate() As Date
        Get
            Return Me.archiveDateField
        End Get
        Set
            Me.archiveDateField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ArchiveDateSpecified() As Boolean
        Get
            Return Me.archiveDateFieldSpecified
        End Get
        Set
            Me.archiveDateFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ClosedBy() As String
        Get
            Return Me.closedByField
        End Get
        Set
            Me.closedByField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written only when ExternalAuthenticationSpecified is True, so a False value must still set
    ''' the flag before it is sent.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ExternalAuthentication() As Boolean
        Get
            Return Me.externalAuthenticationField
        End Get
        Set
            Me.externalAuthenticationField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ExternalAuthenticationSpecified() As Boolean
        Get
            Return Me.externalAuthenticationFieldSpecified
        End Get
        Set
            Me.externalAuthenticationFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class ProductDetail
    
    ''' <summary>
    ''' ProductDetail items appear as repeated children of Event. Their only child elements are
    ''' their own CustomFieldDetail items; every other member is an attribute.
    ''' </summary>
    Private customFieldDetailField() As CustomFieldDetail
    
    Private productIdField As String
    
    Private productNameField As String
    
    Private productCodeField As String
    
    Private productTypeField As String
    
    Private productDescriptionField As String
    
    Private sessionCategoryNameField As String
    
    Private sessionCategoryIdField As String
    
    ''' <summary>
    ''' IsIncluded is paired with isIncludedFieldSpecified so that a product can leave the value
    ''' unstated instead of sending False.
    ''' </summary>
    Private isIncludedField As Boolean
    
    Private isIncludedFieldSpecified As Boolean
    
    ''' <summary>
    ''' The start and end times each have a Specified flag, and no check keeps the end after the
    ''' start.
    ''' </summary>
    Private startTimeField As Date
    
    Private startTimeFieldSpecified As Boolean
    
    Private endTimeField As Date
    
    Private endTimeFieldSpecified As Boolean
    
    Private statusField As String
    
    ''' <summary>
    ''' The product capacity is paired with its own flag, apart from Event.Capacity, so the two can
    ''' be sent independently.
    ''' </summary>
    Private capacityField As Integer
    
    Private capacityFieldSpecified As Boolean
    
    ''' <summary>
    ''' Product-level custom fields are written as CustomFieldDetail children of this product only,
    ''' not of the enclosing Event.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("CustomFieldDetail")>  _
    Public Property CustomFieldDetail() As CustomFieldDetail()
        Get
            Return Me.customFieldDetailField
        End Get
        Set
            Me.customFieldDetailField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ProductId() As String
        Get
            Return Me.productIdField
        End Get
        Set
            Me.productIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ProductName() As String
        Get
            Return Me.productNameField
        End Get
        Set
            Me.productNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ProductCode() As String
        Get
            Return Me.productCodeField
        End Get
        Set
            Me.productCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ProductType() As String
        Get
            Return Me.productTypeField
        End Get
        Set
            Me.productTypeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ProductDescription() As String
        Get
            Return Me.productDescriptionField
        End Get
        Set
            Me.productDescriptionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SessionCategoryName() As String
        Get
            Return Me.sessionCategoryNameField
        End Get
        Set
            Me.sessionCategoryNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SessionCategoryId() As String
        Get
            Return Me.sessionCategoryIdField
        End Get
        Set
            Me.sessionCategoryIdField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Set IsIncludedSpecified to True as well, or the serializer leaves IsIncluded out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property IsIncluded() As Boolean
        Get
            Return Me.isIncludedField
        End Get
        Set
            Me.isIncludedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property IsIncludedSpecified() As Boolean
        Get
            Return Me.isIncludedFieldSpecified
        End Get
        Set
            Me.isIncludedFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as an xs:dateTime attribute only when StartTimeSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property StartTime() As Date
        Get
            Return Me.startTimeField
        End Get
        Set
            Me.startTimeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property StartTimeSpecified() As Boolean
        Get
            Return Me.startTimeFieldSpecified
        End Get
        Set
            Me.startTimeFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EndTime() As Date
        Get
            Return Me.endTimeField
        End Get
        Set
            Me.endTimeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EndTimeSpecified() As Boolean
        Get
            Return Me.endTimeFieldSpecified
        End Get
        Set
            Me.endTimeFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' The status is a free string with no Specified flag; Nothing leaves it out, and an empty
    ''' string sends an empty attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    ''' <summary>
    ''' For example, Capacity = 50 with CapacitySpecified True writes Capacity="50"; with the flag
    ''' False nothing is written.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Capacity() As Integer
        Get
            Return Me.capacityField
        End Get
        Set
            Me.capacityField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CapacitySpecified() As Boolean
        Get
            Return Me.capacityFieldSpecified
        End Get
        Set
            Me.capacityFieldSpecified = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class CustomFieldDetail
    
    ''' <summary>
    ''' Holds a name, type, value and id, all as strings. The value is kept as text whatever
    ''' FieldType says, and nothing here converts it or checks it against the type.
    ''' </summary>
    Private fieldNameField As String
    
    Private fieldTypeField As String
    
    Private fieldValueField As String
    
    Private fieldIdField As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FieldName() As String
        Get
            Return Me.fieldNameField
        End Get
        Set
            Me.fieldNameField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FieldType() As String
        Get
            Return Me.fieldTypeField
        End Get
        Set
            Me.fieldTypeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as a single attribute. Several values for one field would have to be packed into
    ''' this one string by the caller.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FieldValue() As String
        Get
            Return Me.fieldValueField
        End Get
        Set
            Me.fieldValueField = value
        End Set
    End Property
    
    ''' <summary>
    ''' FieldId is separate from FieldName, so two details can share a name and differ by id, or the
    ''' other way round; no uniqueness is enforced here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FieldId() As String
        Get
            Return Me.fieldIdField
        End Get
        Set
            Me.fieldIdField = value
        End Set
    End Property
End Class

End Namespace
