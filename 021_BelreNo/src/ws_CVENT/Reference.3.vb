' Defines the data types that XmlSerializer maps to and from XML messages: user groups, roles and
' rights, answers, surveys, respondents, responses and their per-question detail. Each class is a
' set of private fields behind plain get/set properties, and the attributes on each property
' decide whether it becomes an XML attribute, a repeated child element or nothing at all. Simple
' text values travel as attributes, while nested collections are written as unwrapped sibling
' elements, so a Response holds SurveyDetail elements and each of those holds Answer elements.
' Optional dates and numbers are paired with an ignored ...Specified Boolean, which the serializer
' reads before writing the value and sets when it reads one.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_CVENT
    
    ''' <summary>
    ''' A user group is written as one element in the schema namespace given by XmlType, with its
    ''' name and note as attributes. Serializable also allows the fields to be saved by runtime
    ''' binary serialization, DebuggerStepThrough makes the debugger step over these simple property
    ''' bodies, and DesignerCategory("code") makes the IDE open the file as code rather than in a
    ''' designer. Deriving from CvObject lets a UserGroup be passed wherever a CvObject is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class UserGroup
        Inherits CvObject
        
        ''' <summary>
        ''' Backing store for UserGroupName; when it is Nothing the attribute is left off on write,
        ''' and an absent attribute leaves it Nothing after a read.
        ''' </summary>
        Private userGroupNameField As String
        
        Private internalNoteField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property UserGroupName() As String
            Get
                Return Me.userGroupNameField
            End Get
            Set
                Me.userGroupNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' InternalNote is an attribute like the name, so a note with line breaks is stored in
        ''' attribute form, where the XML rules for attribute values apply on write and on read.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InternalNote() As String
            Get
                Return Me.internalNoteField
            End Get
            Set
                Me.internalNoteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A role groups its rights as repeated UserRights child elements and carries its name and
    ''' description as attributes on the role element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class UserRole
        Inherits CvObject
        
        ''' <summary>
        ''' The setter stores the caller's array reference without copying it, so later edits to the
        ''' array's items are seen by the next serialization of this role.
        ''' </summary>
        Private userRightsField() As UserRights
        
        Private userRoleNameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' There is no wrapper element: each item is written as its own UserRights element directly
        ''' inside the role element, in array order. With three rights you get three sibling
        ''' UserRights elements, and a Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("UserRights")>  _
        Public Property UserRights() As UserRights()
            Get
                Return Me.userRightsField
            End Get
            Set
                Me.userRightsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property UserRoleName() As String
            Get
                Return Me.userRoleNameField
            End Get
            Set
                Me.userRoleNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the other record types here, UserRights does not derive from CvObject; in this code
    ''' it appears as the item type of UserRole.UserRights and is described only by three string
    ''' attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class UserRights
        
        Private userRightNameField As String
        
        Private userRightCategoryField As String
        
        ''' <summary>
        ''' The setter accepts any string, including Nothing; no check against a fixed set of access
        ''' levels happens here, so any check must be made by the code that reads the value.
        ''' </summary>
        Private accessLevelField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property UserRightName() As String
            Get
                Return Me.userRightNameField
            End Get
            Set
                Me.userRightNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property UserRightCategory() As String
            Get
                Return Me.userRightCategoryField
            End Get
            Set
                Me.userRightCategoryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AccessLevel() As String
            Get
                Return Me.accessLevelField
            End Get
            Set
                Me.accessLevelField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One answer identified by question code and question ID, with every value held as an
    ''' attribute; it derives from CvObject, unlike the Answer class further down, which is only
    ''' ever nested inside a SurveyDetail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class CvAnswer
        Inherits CvObject
        
        Private questionCodeField As String
        
        ''' <summary>
        ''' QuestionID is kept as text, not a number, so it round-trips exactly as received, leading
        ''' zeros included.
        ''' </summary>
        Private questionIDField As String
        
        Private answerField As String
        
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
        Public Property QuestionID() As String
            Get
                Return Me.questionIDField
            End Get
            Set
                Me.questionIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Answer() As String
            Get
                Return Me.answerField
            End Get
            Set
                Me.answerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A survey's header data as attributes, with custom fields, belbenixs and target lists as
    ''' repeated child elements. The two dates are optional and need their Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Survey
        Inherits CvObject
        
        ''' <summary>
        ''' Holds the custom field entries for the survey; like the other two arrays, it is stored
        ''' and returned as the same reference and is Nothing until set or read.
        ''' </summary>
        Private customFieldDetailField() As CustomFieldDetail
        
        Private belbenixDetailField() As BelbenixDetail
        
        Private targetListDetailField() As TargetListDetail
        
        Private surveyCodeField As String
        
        Private surveyTitleField As String
        
        ''' <summary>
        ''' Date is a value type and can't be Nothing, so an unset close date holds Date.MinValue;
        ''' surveyCloseDateFieldSpecified is what says whether the stored value is real.
        ''' </summary>
        Private surveyCloseDateField As Date
        
        ''' <summary>
        ''' Starts as False, so a close date that is set without also setting
        ''' SurveyCloseDateSpecified = True is dropped on write. After a read, True means the
        ''' attribute was present in the XML.
        ''' </summary>
        Private surveyCloseDateFieldSpecified As Boolean
        
        Private descriptionField As String
        
        Private surveyStatusField As String
        
        Private internalNoteField As String
        
        Private plannerFirstNameField As String
        
        Private plannerLastNameField As String
        
        Private surveyLaunchDateField As Date
        
        Private surveyLaunchDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each item becomes a CustomFieldDetail element directly under the survey element;
        ''' example: an array of two gives two sibling elements, before the BelbenixDetail and
        ''' TargetListDetail elements.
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
        
        ''' <summary>
        ''' Each BelbenixDetail item becomes a sibling BelbenixDetail element. Items keep their array
        ''' order.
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
        
        ''' <summary>
        ''' TargetListDetail elements are written after the CustomFieldDetail and BelbenixDetail
        ''' ones, following the property order, and are read back into this array in document order.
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
        Public Property SurveyCode() As String
            Get
                Return Me.surveyCodeField
            End Get
            Set
                Me.surveyCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyTitle() As String
            Get
                Return Me.surveyTitleField
            End Get
            Set
                Me.surveyTitleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When SurveyCloseDateSpecified is True the value is written as an xs:dateTime attribute;
        ''' when it is False the value is neither written nor checked.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyCloseDate() As Date
            Get
                Return Me.surveyCloseDateField
            End Get
            Set
                Me.surveyCloseDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, and XmlSerializer ties it to
        ''' SurveyCloseDate by the name pattern of the member name followed by Specified. Example:
        ''' SurveyCloseDate set and flag False gives no attribute; flag True gives the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SurveyCloseDateSpecified() As Boolean
            Get
                Return Me.surveyCloseDateFieldSpecified
            End Get
            Set
                Me.surveyCloseDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SurveyStatus is free text, not an enum, so any status string the other side sends is
        ''' accepted without a parse error.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyStatus() As String
            Get
                Return Me.surveyStatusField
            End Get
            Set
                Me.surveyStatusField = value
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
        
        ''' <summary>
        ''' Follows the same rule as the close date: the launch date is written only while
        ''' SurveyLaunchDateSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyLaunchDate() As Date
            Get
                Return Me.surveyLaunchDateField
            End Get
            Set
                Me.surveyLaunchDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True together with SurveyLaunchDate when sending a launch date; a reader tests it
        ''' before trusting SurveyLaunchDate, because an absent attribute leaves Date.MinValue in
        ''' place.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SurveyLaunchDateSpecified() As Boolean
            Get
                Return Me.surveyLaunchDateFieldSpecified
            End Get
            Set
                Me.surveyLaunchDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A respondent: contact and survey identity as attributes, an optional launch date, enum
    ''' status and score, and belbenix details as child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Respondent
        Inherits CvObject
        
        Private belbenixDetailField() As BelbenixDetail
        
        ''' <summary>
        ''' The targeted list ID and name are separate attributes, and nothing here keeps them
        ''' consistent with each other.
        ''' </summary>
        Private targetedListIdField As String
        
        Private targetedListNameField As String
        
        Private contactIdField As String
        
        Private sourceIdField As String
        
        ''' <summary>
        ''' ResponseID is held as a string here and on Response, so matching a respondent to a
        ''' response means comparing text.
        ''' </summary>
        Private responseIDField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private companyField As String
        
        Private titleField As String
        
        Private emailAddressField As String
        
        Private workPhoneField As String
        
        Private surveyIdField As String
        
        Private surveyCodeField As String
        
        Private surveyTitleField As String
        
        Private surveyLaunchDateField As Date
        
        Private surveyLaunchDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' RespondentStatus is an enum, so an unset status holds the enum's zero value;
        ''' statusFieldSpecified is what tells a real status apart from that default.
        ''' </summary>
        Private statusField As RespondentStatus
        
        Private statusFieldSpecified As Boolean
        
        Private internalNoteField As String
        
        Private referenceIdField As String
        
        ''' <summary>
        ''' Decimal defaults to 0, so without responseScoreFieldSpecified a score of 0 and a missing
        ''' score would look the same.
        ''' </summary>
        Private responseScoreField As Decimal
        
        Private responseScoreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Belbenix details are repeated BelbenixDetail elements inside the respondent element. All
        ''' other members are attributes on that element.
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
        Public Property ResponseID() As String
            Get
                Return Me.responseIDField
            End Get
            Set
                Me.responseIDField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyId() As String
            Get
                Return Me.surveyIdField
            End Get
            Set
                Me.surveyIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyCode() As String
            Get
                Return Me.surveyCodeField
            End Get
            Set
                Me.surveyCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyTitle() As String
            Get
                Return Me.surveyTitleField
            End Get
            Set
                Me.surveyTitleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyLaunchDate() As Date
            Get
                Return Me.surveyLaunchDateField
            End Get
            Set
                Me.surveyLaunchDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SurveyLaunchDateSpecified() As Boolean
            Get
                Return Me.surveyLaunchDateFieldSpecified
            End Get
            Set
                Me.surveyLaunchDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as the enum member's XML name rather than its number, and only while
        ''' StatusSpecified is True. On a read, an attribute value that maps to no member of
        ''' RespondentStatus makes deserialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Status() As RespondentStatus
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with Status through the Specified name pattern; after a read it is True only when
        ''' the Status attribute was present.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ReferenceId() As String
            Get
                Return Me.referenceIdField
            End Get
            Set
                Me.referenceIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written in decimal text form when ResponseScoreSpecified is True; example: ResponseScore
        ''' = 7.5 with the flag True writes ResponseScore="7.5", and with the flag False writes
        ''' nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ResponseScore() As Decimal
            Get
                Return Me.responseScoreField
            End Get
            Set
                Me.responseScoreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ResponseScoreSpecified() As Boolean
            Get
                Return Me.responseScoreFieldSpecified
            End Get
            Set
                Me.responseScoreFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A response record repeats Respondent's contact and survey attributes, but keeps Status as
    ''' free text and carries its question-level detail in SurveyDetail child elements instead of
    ''' belbenix details.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Response
        Inherits CvObject
        
        ''' <summary>
        ''' The items are typed ResponseSurveyDetail, so each SurveyDetail element here is read as
        ''' that subclass and carries the question code and number on top of the base fields.
        ''' </summary>
        Private surveyDetailField() As ResponseSurveyDetail
        
        Private contactIdField As String
        
        Private sourceIdField As String
        
        Private responseIDField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private companyField As String
        
        Private titleField As String
        
        Private emailAddressField As String
        
        Private workPhoneField As String
        
        Private surveyIdField As String
        
        Private surveyCodeField As String
        
        Private surveyTitleField As String
        
        Private surveyLaunchDateField As Date
        
        Private surveyLaunchDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Status is a plain string here, unlike Respondent.Status, so any value is accepted and no
        ''' Specified flag is needed: Nothing simply leaves the attribute out.
        ''' </summary>
        Private statusField As String
        
        Private internalNoteField As String
        
        Private referenceIdField As String
        
        Private invitedByField As String
        
        ''' <summary>
        ''' The completion date follows the optional-date pattern: it means something only while
        ''' completionDateFieldSpecified is True; otherwise it holds Date.MinValue.
        ''' </summary>
        Private completionDateField As Date
        
        Private completionDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' The last-modified date is optional in the same way and has its own flag, so either date
        ''' can be present without the other.
        ''' </summary>
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private modifiedByField As String
        
        Private responseMethodField As String
        
        ''' <summary>
        ''' Long defaults to 0, so responseNumberFieldSpecified is what tells an unset number apart
        ''' from a real 0.
        ''' </summary>
        Private responseNumberField As Long
        
        Private responseNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Serialized under the element name SurveyDetail, though the item type is
        ''' ResponseSurveyDetail; because the declared type is already the subclass, no xsi:type
        ''' marker is needed for these items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SurveyDetail")>  _
        Public Property SurveyDetail() As ResponseSurveyDetail()
            Get
                Return Me.surveyDetailField
            End Get
            Set
                Me.surveyDetailField = value
            End Set
        End Property
        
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
        Public Property ResponseID() As String
            Get
                Return Me.responseIDField
            End Get
            Set
                Me.responseIDField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyId() As String
            Get
                Return Me.surveyIdField
            End Get
            Set
                Me.surveyIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyCode() As String
            Get
                Return Me.surveyCodeField
            End Get
            Set
                Me.surveyCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyTitle() As String
            Get
                Return Me.surveyTitleField
            End Get
            Set
                Me.surveyTitleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SurveyLaunchDate() As Date
            Get
                Return Me.surveyLaunchDateField
            End Get
            Set
                Me.surveyLaunchDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SurveyLaunchDateSpecified() As Boolean
            Get
                Return Me.surveyLaunchDateFieldSpecified
            End Get
            Set
                Me.surveyLaunchDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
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
        Public Property InvitedBy() As String
            Get
                Return Me.invitedByField
            End Get
            Set
                Me.invitedByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while CompletionDateSpecified is True; after a read with no CompletionDate
        ''' attribute, this returns Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CompletionDate() As Date
            Get
                Return Me.completionDateField
            End Get
            Set
                Me.completionDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CompletionDateSpecified() As Boolean
            Get
                Return Me.completionDateFieldSpecified
            End Get
            Set
                Me.completionDateFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ModifiedBy() As String
            Get
                Return Me.modifiedByField
            End Get
            Set
                Me.modifiedByField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ResponseMethod() As String
            Get
                Return Me.responseMethodField
            End Get
            Set
                Me.responseMethodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: ResponseNumber = 42 with ResponseNumberSpecified = True writes
        ''' ResponseNumber="42"; with the flag left False the attribute is left out even though the
        ''' property holds 42.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ResponseNumber() As Long
            Get
                Return Me.responseNumberField
            End Get
            Set
                Me.responseNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ResponseNumberSpecified() As Boolean
            Get
                Return Me.responseNumberFieldSpecified
            End Get
            Set
                Me.responseNumberFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds QuestionCode and QuestionNumber to SurveyDetail. Having no XmlAttribute, both become
    ''' child elements, and XmlSerializer writes them after all of the base class's elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ResponseSurveyDetail
        Inherits SurveyDetail
        
        Private questionCodeField As String
        
        ''' <summary>
        ''' QuestionNumber is text, so a value such as "3a" is kept as is, and sorting by it is by
        ''' string order, not numeric order.
        ''' </summary>
        Private questionNumberField As String
        
        Public Property QuestionCode() As String
            Get
                Return Me.questionCodeField
            End Get
            Set
                Me.questionCodeField = value
            End Set
        End Property
        
        Public Property QuestionNumber() As String
            Get
                Return Me.questionNumberField
            End Get
            Set
                Me.questionNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlInclude registers ResponseSurveyDetail, so a serializer built for SurveyDetail also knows
    ''' the subclass. Where a SurveyDetail-typed slot holds a ResponseSurveyDetail, the element gets
    ''' an xsi:type marker and is read back as the subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ResponseSurveyDetail))>  _
    Public Class SurveyDetail
        
        Private questionTextField As String
        
        Private questionExportValueField As String
        
        ''' <summary>
        ''' QuestionType and QuestionScore have no Specified flag, so XmlSerializer writes them
        ''' every time, as 0 when never set; this code gives the number no fixed meaning.
        ''' </summary>
        Private questionTypeField As Integer
        
        Private answerField() As Answer
        
        Private questionScoreField As Decimal
        
        ''' <summary>
        ''' Unmarked properties become child elements named after the property, in the order shown
        ''' here: QuestionText, QuestionExportValue, QuestionType, the Answer elements, then
        ''' QuestionScore. A Nothing string is left out.
        ''' </summary>
        Public Property QuestionText() As String
            Get
                Return Me.questionTextField
            End Get
            Set
                Me.questionTextField = value
            End Set
        End Property
        
        Public Property QuestionExportValue() As String
            Get
                Return Me.questionExportValueField
            End Get
            Set
                Me.questionExportValueField = value
            End Set
        End Property
        
        Public Property QuestionType() As Integer
            Get
                Return Me.questionTypeField
            End Get
            Set
                Me.questionTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Answer item is a sibling Answer element between QuestionType and QuestionScore,
        ''' with no wrapper around the group; the property has the same name as the Answer class it
        ''' holds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Answer")>  _
        Public Property Answer() As Answer()
            Get
                Return Me.answerField
            End Get
            Set
                Me.answerField = value
            End Set
        End Property
        
        Public Property QuestionScore() As Decimal
            Get
                Return Me.questionScoreField
            End Get
            Set
                Me.questionScoreField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One answer to a question, made of six string parts; each is a child element, and unlike
    ''' CvAnswer it has no XML attributes and no CvObject base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Answer
        
        Private answerPartField As String
        
        Private answerColumnField As String
        
        Private answerTextField As String
        
        Private answerOtherField As String
        
        Private answerExportValueField As String
        
        Private answerCommentField As String
        
        ''' <summary>
        ''' IsNullable:=True means a Nothing value is still written, as an empty element marked
        ''' xsi:nil="true", instead of being left out, and an element with that marker reads back as
        ''' Nothing. The same applies to the five properties below.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property AnswerPart() As String
            Get
                Return Me.answerPartField
            End Get
            Set
                Me.answerPartField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property AnswerColumn() As String
            Get
                Return Me.answerColumnField
            End Get
            Set
                Me.answerColumnField = value
            End Set
        End Property
        
        ''' <summary>
        ''' AnswerText and AnswerOther are separate elements, so free text typed beside a choice can
        ''' be held apart from the choice text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property AnswerText() As String
            Get
                Return Me.answerTextField
            End Get
            Set
                Me.answerTextField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property AnswerOther() As String
            Get
                Return Me.answerOtherField
            End Get
            Set
                Me.answerOtherField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The export value sits beside the display text, which lets an export use it without
        ''' changing what AnswerText holds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property AnswerExportValue() As String
            Get
                Return Me.answerExportValueField
            End Get
            Set
                Me.answerExportValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' AnswerComment is the last child element of Answer, and with IsNullable it is written
        ''' even when empty, so every serialized Answer holds all six elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property AnswerComment() As String
            Get
                Return Me.answerCommentField
            End Get
            Set
                Me.answerCommentField = value
            End Set
        End Property
    End Class
    
End Namespace
