' Holds the data classes that XmlSerializer maps to and from the web service's survey question,
' event card, budget and transaction records, all in the schema namespace set by each class's
' XmlTypeAttribute. Scalar values travel as XML attributes, while arrays and nested records travel
' as child elements, so reading a record fills the private backing fields through plain property
' setters with no other logic. The nested types form small trees: Budget holds CategoryDetail
' items that each hold AmountDetail items, Transaction holds DistributionDetail items, and
' EventCards points to two ClientDefinedDetail records. Most value-typed members are paired with
' an XmlIgnore'd Specified flag that decides whether the serializer writes the value at all, so
' code building a request must set both the value and its flag.
Namespace ws_CVENT
''' <summary>
''' One survey question with its answer and row choices. The properties hold no logic, so any check
''' of limits, types or numbering must happen in calling code. XmlSerializer uses the public
''' read/write properties, while SerializableAttribute lets binary formatting copy the private
''' fields, Specified flags included. DebuggerStepThroughAttribute makes the debugger step over
''' these accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class SurveyQuestion
    Inherits CvObject

    ''' <summary>
    ''' Each array item becomes its own AnswerDetail element placed directly under the question
    ''' element, with no wrapping element, because the property carries XmlElementAttribute on an
    ''' array type. A Nothing array writes no AnswerDetail elements.
    ''' </summary>
    Private answerDetailField() As AnswerDetail

    ''' <summary>
    ''' Holds repeated RowDetail child elements in the same way as the answer list. The two arrays
    ''' are independent, so one can be Nothing while the other has items.
    ''' </summary>
    Private rowDetailField() As RowDetail

    ''' <summary>
    ''' The question has both a plain-text and an HTML form. Each is a separate attribute and is
    ''' kept separately, and nothing here derives one from the other.
    ''' </summary>
    Private questionTextField As String

    Private questionHTMLTextField As String

    Private questionCodeField As String

    ''' <summary>
    ''' The question type is free text, not an enum. Nothing here checks it against a list of known
    ''' types or ties it to which limit fields are meaningful.
    ''' </summary>
    Private questionTypeField As String

    Private surveyIdField As String

    Private surveyCodeField As String

    Private surveyTitleField As String

    ''' <summary>
    ''' The question number is kept as a string. Sorting questions by this value compares text, so
    ''' "10" comes before "2" unless the caller converts it first.
    ''' </summary>
    Private questionNumberField As String

    ''' <summary>
    ''' Selection and character limits are stored as strings, exactly as they appear in the XML
    ''' attributes. Nothing here parses them, so a caller comparing them as numbers must convert
    ''' them and handle text that is missing or not numeric.
    ''' </summary>
    Private minimumSelectionsField As String

    Private maximumSelectionsField As String

    Private minimumCharactersField As String

    Private maximumCharactersField As String

    ''' <summary>
    ''' The left and right headers are independent attributes. Either one can be present without the
    ''' other.
    ''' </summary>
    Private leftSideHeaderField As String

    Private rightSideHeaderField As String

    ''' <summary>
    ''' The answer format is another free-text attribute, passed through unchanged.
    ''' </summary>
    Private answerFormatField As String

    ''' <summary>
    ''' The AllowOther value is only written to XML when allowOtherFieldSpecified is True.
    ''' XmlSerializer checks the matching XxxSpecified property before emitting a value-typed
    ''' member, and sets that property to True when it reads the attribute. For example, setting
    ''' AllowOther to True while AllowOtherSpecified stays False sends no AllowOther attribute at
    ''' all.
    ''' </summary>
    Private allowOtherField As Boolean

    Private allowOtherFieldSpecified As Boolean

    ''' <summary>
    ''' This Boolean follows the same value-plus-flag pairing as allowOtherField. After reading, the
    ''' flag is the only way to tell an explicit False from an absent attribute.
    ''' </summary>
    Private isRequiredField As Boolean

    Private isRequiredFieldSpecified As Boolean

    Private allowNAField As Boolean

    Private allowNAFieldSpecified As Boolean

    ''' <summary>
    ''' A Date cannot be Nothing. The Specified flag beside it is therefore the only way to tell
    ''' "not sent" from the default Date value, so check LastModifiedDateSpecified before trusting
    ''' this field after deserialization.
    ''' </summary>
    Private lastModifiedDateField As Date

    Private lastModifiedDateFieldSpecified As Boolean

    Private lastModifiedByField As String

    <System.Xml.Serialization.XmlElementAttribute("AnswerDetail")>  _
    Public Property AnswerDetail() As AnswerDetail()
        Get
            Return Me.answerDetailField
        End Get
        Set(value As AnswerDetail())
            Me.answerDetailField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("RowDetail")>  _
    Public Property RowDetail() As RowDetail()
        Get
            Return Me.rowDetailField
        End Get
        Set(value As RowDetail())
            Me.rowDetailField = value
        End Set
    End Property

    ''' <summary>
    ''' String attributes need no Specified flag. A Nothing string is left out of the output, and an
    ''' absent attribute leaves the property Nothing after reading.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionText() As String
        Get
            Return Me.questionTextField
        End Get
        Set(value As String)
            Me.questionTextField = value
        End Set
    End Property

    ''' <summary>
    ''' Any markup in this text is escaped by the XML writer on output and unescaped on reading, so
    ''' callers always see the original characters rather than entity references.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionHTMLText() As String
        Get
            Return Me.questionHTMLTextField
        End Get
        Set(value As String)
            Me.questionHTMLTextField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionCode() As String
        Get
            Return Me.questionCodeField
        End Get
        Set(value As String)
            Me.questionCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionType() As String
        Get
            Return Me.questionTypeField
        End Get
        Set(value As String)
            Me.questionTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SurveyId() As String
        Get
            Return Me.surveyIdField
        End Get
        Set(value As String)
            Me.surveyIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SurveyCode() As String
        Get
            Return Me.surveyCodeField
        End Get
        Set(value As String)
            Me.surveyCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SurveyTitle() As String
        Get
            Return Me.surveyTitleField
        End Get
        Set(value As String)
            Me.surveyTitleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property QuestionNumber() As String
        Get
            Return Me.questionNumberField
        End Get
        Set(value As String)
            Me.questionNumberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinimumSelections() As String
        Get
            Return Me.minimumSelectionsField
        End Get
        Set(value As String)
            Me.minimumSelectionsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaximumSelections() As String
        Get
            Return Me.maximumSelectionsField
        End Get
        Set(value As String)
            Me.maximumSelectionsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MinimumCharacters() As String
        Get
            Return Me.minimumCharactersField
        End Get
        Set(value As String)
            Me.minimumCharactersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MaximumCharacters() As String
        Get
            Return Me.maximumCharactersField
        End Get
        Set(value As String)
            Me.maximumCharactersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LeftSideHeader() As String
        Get
            Return Me.leftSideHeaderField
        End Get
        Set(value As String)
            Me.leftSideHeaderField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property RightSideHeader() As String
        Get
            Return Me.rightSideHeaderField
        End Get
        Set(value As String)
            Me.rightSideHeaderField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AnswerFormat() As String
        Get
            Return Me.answerFormatField
        End Get
        Set(value As String)
            Me.answerFormatField = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored flag even when AllowOtherSpecified is False. In that case the
    ''' value did not come from the XML and is just the Boolean default.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AllowOther() As Boolean
        Get
            Return Me.allowOtherField
        End Get
        Set(value As Boolean)
            Me.allowOtherField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnoreAttribute keeps this flag from becoming an attribute of its own. The serializer
    ''' links it to AllowOther only through the "Specified" suffix on the name, so renaming either
    ''' property silently breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AllowOtherSpecified() As Boolean
        Get
            Return Me.allowOtherFieldSpecified
        End Get
        Set(value As Boolean)
            Me.allowOtherFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The value matters only together with IsRequiredSpecified. A False here with the flag unset
    ''' means the attribute was not stated, not that the question is optional.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property IsRequired() As Boolean
        Get
            Return Me.isRequiredField
        End Get
        Set(value As Boolean)
            Me.isRequiredField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property IsRequiredSpecified() As Boolean
        Get
            Return Me.isRequiredFieldSpecified
        End Get
        Set(value As Boolean)
            Me.isRequiredFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The same pairing rule applies to AllowNA and AllowNASpecified. Both must be set for the
    ''' value to reach the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AllowNA() As Boolean
        Get
            Return Me.allowNAField
        End Get
        Set(value As Boolean)
            Me.allowNAField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AllowNASpecified() As Boolean
        Get
            Return Me.allowNAFieldSpecified
        End Get
        Set(value As Boolean)
            Me.allowNAFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LastModifiedDate() As Date
        Get
            Return Me.lastModifiedDateField
        End Get
        Set(value As Date)
            Me.lastModifiedDateField = value
        End Set
    End Property

    ''' <summary>
    ''' Calling code must set this to True whenever it assigns LastModifiedDate for an outgoing
    ''' request. Otherwise the date is dropped from the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LastModifiedDateSpecified() As Boolean
        Get
            Return Me.lastModifiedDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.lastModifiedDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LastModifiedBy() As String
        Get
            Return Me.lastModifiedByField
        End Get
        Set(value As String)
            Me.lastModifiedByField = value
        End Set
    End Property
End Class

''' <summary>
''' One event card record: its identity, its owning event, money limits, status and validity window.
''' Unlike most members here, the two ClientDefinedDetail properties carry no XmlAttribute. Each one
''' therefore becomes a nested child element named after the property, while everything else is an
''' attribute of the card element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class EventCards
    Inherits CvObject

    ''' <summary>
    ''' There are two fixed slots rather than an array, so a card carries at most two client-defined
    ''' entries. A slot left as Nothing is not written as an element.
    ''' </summary>
    Private clientDefinedDetail1Field As ClientDefinedDetail

    Private clientDefinedDetail2Field As ClientDefinedDetail

    Private cardIdField As String

    Private cardNumberField As String

    Private cardNameField As String

    Private eventIdField As String

    Private eventCodeField As String

    Private eventTitleField As String

    ''' <summary>
    ''' The status is free text. No state transitions are enforced here, and no dates are compared
    ''' to derive it.
    ''' </summary>
    Private statusField As String

    ''' <summary>
    ''' The currency code is stored separately from the amounts below. Nothing here formats or
    ''' converts those amounts according to it.
    ''' </summary>
    Private currencyCodeField As String

    ''' <summary>
    ''' The approved limit and available balance are strings copied as-is from the attributes. This
    ''' class does no numeric conversion, rounding or comparison between them, for example checking
    ''' that the balance stays within the limit.
    ''' </summary>
    Private approvedLimitField As String

    Private availableBalanceField As String

    ''' <summary>
    ''' The effective and expiration dates each carry their own Specified flag, so either end of the
    ''' validity window can be absent. Code checking whether a date falls inside the window must
    ''' test both flags first, rather than comparing against default Date values.
    ''' </summary>
    Private effectiveDateField As Date

    Private effectiveDateFieldSpecified As Boolean

    Private expirationDateField As Date

    Private expirationDateFieldSpecified As Boolean

    ''' <summary>
    ''' Category, CreatedBy and LastModifiedBy are optional text attributes. Each is omitted from
    ''' the XML when Nothing.
    ''' </summary>
    Private categoryField As String

    Private createdByField As String

    Private lastModifiedDateField As Date

    Private lastModifiedDateFieldSpecified As Boolean

    Private lastModifiedByField As String

    ''' <summary>
    ''' With no serialization attribute, XmlSerializer treats this property as a child element named
    ''' ClientDefinedDetail1. That element holds the detail's three attributes and uses the same
    ''' schema namespace as the card.
    ''' </summary>
    Public Property ClientDefinedDetail1() As ClientDefinedDetail
        Get
            Return Me.clientDefinedDetail1Field
        End Get
        Set(value As ClientDefinedDetail)
            Me.clientDefinedDetail1Field = value
        End Set
    End Property

    ''' <summary>
    ''' This slot is independent of the first. Setting only this property writes only the
    ''' ClientDefinedDetail2 element.
    ''' </summary>
    Public Property ClientDefinedDetail2() As ClientDefinedDetail
        Get
            Return Me.clientDefinedDetail2Field
        End Get
        Set(value As ClientDefinedDetail)
            Me.clientDefinedDetail2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CardId() As String
        Get
            Return Me.cardIdField
        End Get
        Set(value As String)
            Me.cardIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CardNumber() As String
        Get
            Return Me.cardNumberField
        End Get
        Set(value As String)
            Me.cardNumberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CardName() As String
        Get
            Return Me.cardNameField
        End Get
        Set(value As String)
            Me.cardNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property EventId() As String
        Get
            Return Me.eventIdField
        End Get
        Set(value As String)
            Me.eventIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property EventCode() As String
        Get
            Return Me.eventCodeField
        End Get
        Set(value As String)
            Me.eventCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property EventTitle() As String
        Get
            Return Me.eventTitleField
        End Get
        Set(value As String)
            Me.eventTitleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Status() As String
        Get
            Return Me.statusField
        End Get
        Set(value As String)
            Me.statusField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CurrencyCode() As String
        Get
            Return Me.currencyCodeField
        End Get
        Set(value As String)
            Me.currencyCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ApprovedLimit() As String
        Get
            Return Me.approvedLimitField
        End Get
        Set(value As String)
            Me.approvedLimitField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property AvailableBalance() As String
        Get
            Return Me.availableBalanceField
        End Get
        Set(value As String)
            Me.availableBalanceField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property EffectiveDate() As Date
        Get
            Return Me.effectiveDateField
        End Get
        Set(value As Date)
            Me.effectiveDateField = value
        End Set
    End Property

    ''' <summary>
    ''' This flag must be True for EffectiveDate to be written. After reading, a False flag means
    ''' the card came without a start date.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property EffectiveDateSpecified() As Boolean
        Get
            Return Me.effectiveDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.effectiveDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ExpirationDate() As Date
        Get
            Return Me.expirationDateField
        End Get
        Set(value As Date)
            Me.expirationDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property ExpirationDateSpecified() As Boolean
        Get
            Return Me.expirationDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.expirationDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Category() As String
        Get
            Return Me.categoryField
        End Get
        Set(value As String)
            Me.categoryField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CreatedBy() As String
        Get
            Return Me.createdByField
        End Get
        Set(value As String)
            Me.createdByField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property LastModifiedDate() As Date
        Get
            Return Me.lastModifiedDateField
        End Get
        Set(value As Date)
            Me.lastModifiedDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property LastModifiedDateSpecified() As Boolean
        Get
            Return Me.lastModifiedDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.lastModifiedDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property LastModifiedBy() As String
        Get
            Return Me.lastModifiedByField
        End Get
        Set(value As String)
            Me.lastModifiedByField = value
        End Set
    End Property
End Class

''' <summary>
''' A name, type and value triple, all held as plain strings. The class does not inherit CvObject.
''' Because it has no value-typed members, it needs no Specified flags, and an absent attribute
''' simply reads back as Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class ClientDefinedDetail

    Private fieldNameField As String

    Private fieldTypeField As String

    Private fieldValueDetailField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FieldName() As String
        Get
            Return Me.fieldNameField
        End Get
        Set(value As String)
            Me.fieldNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FieldType() As String
        Get
            Return Me.fieldTypeField
        End Get
        Set(value As String)
            Me.fieldTypeField = value
        End Set
    End Property

    ''' <summary>
    ''' The value is kept as text, whatever FieldType says. Any reader that needs a typed value must
    ''' interpret it using FieldType itself.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property FieldValueDetail() As String
        Get
            Return Me.fieldValueDetailField
        End Get
        Set(value As String)
            Me.fieldValueDetailField = value
        End Set
    End Property
End Class

''' <summary>
''' An event's budget: category lines with their amounts, plus five default tax slots and a default
''' gratuity, each paired with a type string. Money and rate values here are Decimal, so their
''' decimal digits are kept exactly as read. No totals or tax amounts are computed in this class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class Budget
    Inherits CvObject

    ''' <summary>
    ''' Holds repeated CategoryDetail child elements. Each of these owns an array of AmountDetail
    ''' elements, giving a three-level tree of Budget, CategoryDetail and AmountDetail.
    ''' </summary>
    Private categoryDetailField() As CategoryDetail

    Private eventCodeField As String

    Private eventTitleField As String

    ''' <summary>
    ''' Each default tax slot is a triple: a Decimal value, its Specified flag and a type string.
    ''' The type string is a separate attribute and is written whenever it is not Nothing, even
    ''' while the value's flag is False. A slot can therefore go out with a type but no value.
    ''' </summary>
    Private defaultTaxField As Decimal

    Private defaultTaxFieldSpecified As Boolean

    Private defaultTaxTypeField As String

    ''' <summary>
    ''' Slots 2 to 5 repeat the layout of the first slot. They are fixed members rather than a list,
    ''' so this class cannot represent a sixth tax.
    ''' </summary>
    Private defaultTax2Field As Decimal

    Private defaultTax2FieldSpecified As Boolean

    Private defaultTax2TypeField As String

    Private defaultTax3Field As Decimal

    Private defaultTax3FieldSpecified As Boolean

    Private defaultTax3TypeField As String

    Private defaultTax4Field As Decimal

    Private defaultTax4FieldSpecified As Boolean

    Private defaultTax4TypeField As String

    Private defaultTax5Field As Decimal

    Private defaultTax5FieldSpecified As Boolean

    Private defaultTax5TypeField As String

    ''' <summary>
    ''' The gratuity follows the same value, flag and type-string pattern as the tax slots.
    ''' </summary>
    Private defaultGratuityField As Decimal

    Private defaultGratuityFieldSpecified As Boolean

    Private defaultGratuityTypeField As String

    ''' <summary>
    ''' Budget and Transaction call this ModifiedBy, while SurveyQuestion and EventCards use
    ''' LastModifiedBy. Because the property name becomes the XML attribute name, each spelling must
    ''' match its own record's schema.
    ''' </summary>
    Private modifiedByField As String

    Private lastModifiedDateField As Date

    Private lastModifiedDateFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute("CategoryDetail")>
    Public Property CategoryDetail() As CategoryDetail()
        Get
            Return Me.categoryDetailField
        End Get
        Set(value As CategoryDetail())
            Me.categoryDetailField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property EventCode() As String
        Get
            Return Me.eventCodeField
        End Get
        Set(value As String)
            Me.eventCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property EventTitle() As String
        Get
            Return Me.eventTitleField
        End Get
        Set(value As String)
            Me.eventTitleField = value
        End Set
    End Property

    ''' <summary>
    ''' The Decimal is written in the XML decimal form, without an exponent, so the attribute text
    ''' matches the stored digits. How the number is meant to be read is not decided here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax() As Decimal
        Get
            Return Me.defaultTaxField
        End Get
        Set(value As Decimal)
            Me.defaultTaxField = value
        End Set
    End Property

    ''' <summary>
    ''' After reading, False means the attribute was absent and DefaultTax holds zero. That zero
    ''' must not be taken as a real zero rate.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DefaultTaxSpecified() As Boolean
        Get
            Return Me.defaultTaxFieldSpecified
        End Get
        Set(value As Boolean)
            Me.defaultTaxFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The type string is read and written independently of DefaultTaxSpecified, as noted for the
    ''' field.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTaxType() As String
        Get
            Return Me.defaultTaxTypeField
        End Get
        Set(value As String)
            Me.defaultTaxTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax2() As Decimal
        Get
            Return Me.defaultTax2Field
        End Get
        Set(value As Decimal)
            Me.defaultTax2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DefaultTax2Specified() As Boolean
        Get
            Return Me.defaultTax2FieldSpecified
        End Get
        Set(value As Boolean)
            Me.defaultTax2FieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax2Type() As String
        Get
            Return Me.defaultTax2TypeField
        End Get
        Set(value As String)
            Me.defaultTax2TypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax3() As Decimal
        Get
            Return Me.defaultTax3Field
        End Get
        Set(value As Decimal)
            Me.defaultTax3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DefaultTax3Specified() As Boolean
        Get
            Return Me.defaultTax3FieldSpecified
        End Get
        Set(value As Boolean)
            Me.defaultTax3FieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax3Type() As String
        Get
            Return Me.defaultTax3TypeField
        End Get
        Set(value As String)
            Me.defaultTax3TypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax4() As Decimal
        Get
            Return Me.defaultTax4Field
        End Get
        Set(value As Decimal)
            Me.defaultTax4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DefaultTax4Specified() As Boolean
        Get
            Return Me.defaultTax4FieldSpecified
        End Get
        Set(value As Boolean)
            Me.defaultTax4FieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax4Type() As String
        Get
            Return Me.defaultTax4TypeField
        End Get
        Set(value As String)
            Me.defaultTax4TypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax5() As Decimal
        Get
            Return Me.defaultTax5Field
        End Get
        Set(value As Decimal)
            Me.defaultTax5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DefaultTax5Specified() As Boolean
        Get
            Return Me.defaultTax5FieldSpecified
        End Get
        Set(value As Boolean)
            Me.defaultTax5FieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultTax5Type() As String
        Get
            Return Me.defaultTax5TypeField
        End Get
        Set(value As String)
            Me.defaultTax5TypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultGratuity() As Decimal
        Get
            Return Me.defaultGratuityField
        End Get
        Set(value As Decimal)
            Me.defaultGratuityField = value
        End Set
    End Property

    ''' <summary>
    ''' As with the tax flags, DefaultGratuity is sent only when this is True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DefaultGratuitySpecified() As Boolean
        Get
            Return Me.defaultGratuityFieldSpecified
        End Get
        Set(value As Boolean)
            Me.defaultGratuityFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property DefaultGratuityType() As String
        Get
            Return Me.defaultGratuityTypeField
        End Get
        Set(value As String)
            Me.defaultGratuityTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ModifiedBy() As String
        Get
            Return Me.modifiedByField
        End Get
        Set(value As String)
            Me.modifiedByField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property LastModifiedDate() As Date
        Get
            Return Me.lastModifiedDateField
        End Get
        Set(value As Date)
            Me.lastModifiedDateField = value
        End Set
    End Property

    ''' <summary>
    ''' Budget's modification date follows the same Specified rule as the other records' dates.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property LastModifiedDateSpecified() As Boolean
        Get
            Return Me.lastModifiedDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.lastModifiedDateFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' One budget category: its name, an optional overall estimate and its individual amount lines. The
''' class does not inherit CvObject.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class CategoryDetail

    ''' <summary>
    ''' The category's line items, written as repeated AmountDetail child elements. Nothing here
    ''' sums them or checks them against HighLevelEstimate.
    ''' </summary>
    Private amountDetailField() As AmountDetail

    Private categoryNameField As String

    ''' <summary>
    ''' The estimate is stored independently of the line items. With HighLevelEstimateSpecified
    ''' False it is omitted on output, so a category can be sent with line items only.
    ''' </summary>
    Private highLevelEstimateField As Decimal

    Private highLevelEstimateFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute("AmountDetail")>
    Public Property AmountDetail() As AmountDetail()
        Get
            Return Me.amountDetailField
        End Get
        Set(value As AmountDetail())
            Me.amountDetailField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property CategoryName() As String
        Get
            Return Me.categoryNameField
        End Get
        Set(value As String)
            Me.categoryNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property HighLevelEstimate() As Decimal
        Get
            Return Me.highLevelEstimateField
        End Get
        Set(value As Decimal)
            Me.highLevelEstimateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property HighLevelEstimateSpecified() As Boolean
        Get
            Return Me.highLevelEstimateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.highLevelEstimateFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' One named amount within a budget category, with its own identifier. The Decimal Amount has a
''' Specified flag, so an entry can carry a name with no amount.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class AmountDetail

    ''' <summary>
    ''' This identifier is text. Nothing here creates it or checks that it is unique within a
    ''' category.
    ''' </summary>
    Private amountDetailIdField As String

    Private amountNameField As String

    Private amountField As Decimal

    Private amountFieldSpecified As Boolean

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property AmountDetailId() As String
        Get
            Return Me.amountDetailIdField
        End Get
        Set(value As String)
            Me.amountDetailIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property AmountName() As String
        Get
            Return Me.amountNameField
        End Get
        Set(value As String)
            Me.amountNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Amount() As Decimal
        Get
            Return Me.amountField
        End Get
        Set(value As Decimal)
            Me.amountField = value
        End Set
    End Property

    ''' <summary>
    ''' After reading, False means no Amount attribute was present and Amount holds zero.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property AmountSpecified() As Boolean
        Get
            Return Me.amountFieldSpecified
        End Get
        Set(value As Boolean)
            Me.amountFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' One payment transaction for an invitee at an event. It holds contact details, event identity,
''' payment data, the amount, and how that amount was split across products in DistributionDetail.
''' Its money values are Double, unlike Budget's Decimal members. Only the enum TransactionType
''' lacks a Specified flag among its value-typed members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class Transaction
    Inherits CvObject

    ''' <summary>
    ''' Splits the transaction across products. Each DistributionDetail carries its own
    ''' AmountApplied, and this class does not check that those amounts add up to Amount.
    ''' </summary>
    Private distributionDetailField() As DistributionDetail

    ''' <summary>
    ''' The contact, invitee and source identifiers are three separate strings. None is derived from
    ''' the others, and any of them may be Nothing.
    ''' </summary>
    Private contactIdField As String

    Private inviteeIdField As String

    Private sourceIdField As String

    ''' <summary>
    ''' The payer's name, company, title, email and phone are copied onto the transaction as plain
    ''' attributes. They are not linked to a contact object here.
    ''' </summary>
    Private firstNameField As String

    Private lastNameField As String

    Private companyField As String

    Private titleField As String

    Private emailAddressField As String

    Private workPhoneField As String

    Private eventIdField As String

    Private eventCodeField As String

    Private eventTitleField As String

    Private eventStartDateField As Date

    Private eventStartDateFieldSpecified As Boolean

    ''' <summary>
    ''' This enum is held by value and has no Specified flag, so it is always written, carrying its
    ''' default value if never assigned. XmlSerializer writes and reads it by its XML name rather
    ''' than by number.
    ''' </summary>
    Private transactionTypeField As TransactionType

    ''' <summary>
    ''' Success pairs with SuccessSpecified, so a missing result reads back as False with the flag
    ''' also False. Check the flag before treating False as a failed transaction.
    ''' </summary>
    Private successField As Boolean

    Private successFieldSpecified As Boolean

    ''' <summary>
    ''' The transaction, reference and batch numbers are strings. Leading zeros and non-digit
    ''' characters are kept as sent.
    ''' </summary>
    Private transactionNumberField As String

    Private paymentTypeField As String

    Private nameOnCardField As String

    Private referenceNumberField As String

    Private batchNumberField As String

    ''' <summary>
    ''' A Double written in the XML double form. While AmountSpecified is False it is left out of
    ''' the output, even when non-zero.
    ''' </summary>
    Private amountField As Double

    Private amountFieldSpecified As Boolean

    Private paidInFullField As Boolean

    Private paidInFullFieldSpecified As Boolean

    ''' <summary>
    ''' The transaction date and event start date each have their own Specified flag, so either can
    ''' be present without the other.
    ''' </summary>
    Private transactionDateField As Date

    Private transactionDateFieldSpecified As Boolean

    ''' <summary>
    ''' The note is free text carried as an attribute. Line breaks inside it are preserved by the
    ''' XML writer's attribute escaping.
    ''' </summary>
    Private noteField As String

    Private lastModifiedDateField As Date

    Private lastModifiedDateFieldSpecified As Boolean

    Private modifiedByField As String

    <System.Xml.Serialization.XmlElementAttribute("DistributionDetail")>  _
    Public Property DistributionDetail() As DistributionDetail()
        Get
            Return Me.distributionDetailField
        End Get
        Set(value As DistributionDetail())
            Me.distributionDetailField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ContactId() As String
        Get
            Return Me.contactIdField
        End Get
        Set(value As String)
            Me.contactIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property InviteeId() As String
        Get
            Return Me.inviteeIdField
        End Get
        Set(value As String)
            Me.inviteeIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property SourceId() As String
        Get
            Return Me.sourceIdField
        End Get
        Set(value As String)
            Me.sourceIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property FirstName() As String
        Get
            Return Me.firstNameField
        End Get
        Set(value As String)
            Me.firstNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LastName() As String
        Get
            Return Me.lastNameField
        End Get
        Set(value As String)
            Me.lastNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Company() As String
        Get
            Return Me.companyField
        End Get
        Set(value As String)
            Me.companyField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Title() As String
        Get
            Return Me.titleField
        End Get
        Set(value As String)
            Me.titleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EmailAddress() As String
        Get
            Return Me.emailAddressField
        End Get
        Set(value As String)
            Me.emailAddressField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property WorkPhone() As String
        Get
            Return Me.workPhoneField
        End Get
        Set(value As String)
            Me.workPhoneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventId() As String
        Get
            Return Me.eventIdField
        End Get
        Set(value As String)
            Me.eventIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventCode() As String
        Get
            Return Me.eventCodeField
        End Get
        Set(value As String)
            Me.eventCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventTitle() As String
        Get
            Return Me.eventTitleField
        End Get
        Set(value As String)
            Me.eventTitleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property EventStartDate() As Date
        Get
            Return Me.eventStartDateField
        End Get
        Set(value As Date)
            Me.eventStartDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EventStartDateSpecified() As Boolean
        Get
            Return Me.eventStartDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.eventStartDateFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The property and its type share the name TransactionType. The As clause still resolves to
    ''' the type, and the XML attribute takes the property's name.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TransactionType() As TransactionType
        Get
            Return Me.transactionTypeField
        End Get
        Set(value As TransactionType)
            Me.transactionTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Success() As Boolean
        Get
            Return Me.successField
        End Get
        Set(value As Boolean)
            Me.successField = value
        End Set
    End Property

    ''' <summary>
    ''' This must be True for Success to be sent. A transaction built without it reports no outcome
    ''' in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property SuccessSpecified() As Boolean
        Get
            Return Me.successFieldSpecified
        End Get
        Set(value As Boolean)
            Me.successFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TransactionNumber() As String
        Get
            Return Me.transactionNumberField
        End Get
        Set(value As String)
            Me.transactionNumberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PaymentType() As String
        Get
            Return Me.paymentTypeField
        End Get
        Set(value As String)
            Me.paymentTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NameOnCard() As String
        Get
            Return Me.nameOnCardField
        End Get
        Set(value As String)
            Me.nameOnCardField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ReferenceNumber() As String
        Get
            Return Me.referenceNumberField
        End Get
        Set(value As String)
            Me.referenceNumberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property BatchNumber() As String
        Get
            Return Me.batchNumberField
        End Get
        Set(value As String)
            Me.batchNumberField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Amount() As Double
        Get
            Return Me.amountField
        End Get
        Set(value As Double)
            Me.amountField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AmountSpecified() As Boolean
        Get
            Return Me.amountFieldSpecified
        End Get
        Set(value As Boolean)
            Me.amountFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PaidInFull() As Boolean
        Get
            Return Me.paidInFullField
        End Get
        Set(value As Boolean)
            Me.paidInFullField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PaidInFullSpecified() As Boolean
        Get
            Return Me.paidInFullFieldSpecified
        End Get
        Set(value As Boolean)
            Me.paidInFullFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TransactionDate() As Date
        Get
            Return Me.transactionDateField
        End Get
        Set(value As Date)
            Me.transactionDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property TransactionDateSpecified() As Boolean
        Get
            Return Me.transactionDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.transactionDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Note() As String
        Get
            Return Me.noteField
        End Get
        Set(value As String)
            Me.noteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property LastModifiedDate() As Date
        Get
            Return Me.lastModifiedDateField
        End Get
        Set(value As Date)
            Me.lastModifiedDateField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property LastModifiedDateSpecified() As Boolean
        Get
            Return Me.lastModifiedDateFieldSpecified
        End Get
        Set(value As Boolean)
            Me.lastModifiedDateFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ModifiedBy() As String
        Get
            Return Me.modifiedByField
        End Get
        Set(value As String)
            Me.modifiedByField = value
        End Set
    End Property
End Class

''' <summary>
''' One product's share of a transaction: product identity and type, the order price, the amount
''' applied, GL code and description, and the order number. The class does not inherit CvObject.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Public Class DistributionDetail

    Private productIdField As String

    Private productNameField As String

    Private productCodeField As String

    Private productTypeField As String

    ''' <summary>
    ''' OrderPrice and AmountApplied are separate Doubles, each with its own Specified flag. Nothing
    ''' here derives one from the other or keeps AmountApplied within OrderPrice.
    ''' </summary>
    Private orderPriceField As Double

    Private orderPriceFieldSpecified As Boolean

    Private amountAppliedField As Double

    Private amountAppliedFieldSpecified As Boolean

    Private gLCodeField As String

    Private gLDescriptionField As String

    ''' <summary>
    ''' The order number is stored per item rather than on Transaction. Different DistributionDetail
    ''' items of one transaction may therefore carry different order numbers.
    ''' </summary>
    Private orderNumberField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ProductId() As String
        Get
            Return Me.productIdField
        End Get
        Set(value As String)
            Me.productIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ProductName() As String
        Get
            Return Me.productNameField
        End Get
        Set(value As String)
            Me.productNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ProductCode() As String
        Get
            Return Me.productCodeField
        End Get
        Set(value As String)
            Me.productCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property ProductType() As String
        Get
            Return Me.productTypeField
        End Get
        Set(value As String)
            Me.productTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property OrderPrice() As Double
        Get
            Return Me.orderPriceField
        End Get
        Set(value As Double)
            Me.orderPriceField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property OrderPriceSpecified() As Boolean
        Get
            Return Me.orderPriceFieldSpecified
        End Get
        Set(value As Boolean)
            Me.orderPriceFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' When AmountAppliedSpecified is False, this returns a zero that did not come from the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property AmountApplied() As Double
        Get
            Return Me.amountAppliedField
        End Get
        Set(value As Double)
            Me.amountAppliedField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property AmountAppliedSpecified() As Boolean
        Get
            Return Me.amountAppliedFieldSpecified
        End Get
        Set(value As Boolean)
            Me.amountAppliedFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Both GL strings are optional attributes. They are written only when not Nothing, and an
    ''' absent attribute reads back as Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property GLCode() As String
        Get
            Return Me.gLCodeField
        End Get
        Set(value As String)
            Me.gLCodeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property GLDescription() As String
        Get
            Return Me.gLDescriptionField
        End Get
        Set(value As String)
            Me.gLDescriptionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property OrderNumber() As String
        Get
            Return Me.orderNumberField
        End Get
        Set(value As String)
            Me.orderNumberField = value
        End Set
    End Property
End Class
End Namespace
