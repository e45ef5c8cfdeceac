' Records one survey email event as a subclass of CvObject, serialized by XmlSerializer in the
' 2006-11 schema namespace. It holds the survey, respondent and contact, the target list, the
' sender and recipient, the email type and status, and whether the email was viewed or bounced.
' All members are attributes. The two dates and two Booleans each have a Specified companion that
' controls whether they are written and records whether they were read, while the strings are
' written whenever non-null.
Imports BelreNo.ws_CVENT
Namespace ws_CVENT
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
Partial Public Class SurveyEmailHistory
    Inherits CvObject
    
    ''' <summary>
    ''' SurveyId, RespondentId and ContactId are independent identifiers, and the class does not
    ''' check that they refer to each other.
    ''' </summary>
    Private surveyIdField As String
        
    Private respondentIdField As String
        
    Private contactIdField As String
        
    Private targetListField As String
        
    ''' <summary>
    ''' EmailSentDate and LastModifiedDate each have their own flag, so either can be present
    ''' without the other.
    ''' </summary>
    Private emailSentDateField As Date

    Private emailSentDateFieldSpecified As Boolean

    Private emailStatusField As String
        
    Private emailTypeField As String
        
    Private fromEmailAddressField As String
        
    Private toEmailAddressField As String
        
    ''' <summary>
    ''' Viewed and bounced are separate values with separate presence flags, so an entry can state
    ''' one, both or neither.
    ''' </summary>
    Private emailViewedField As Boolean

    Private emailViewedFieldSpecified As Boolean

    Private emailBouncedField As Boolean

    Private emailBouncedFieldSpecified As Boolean

    Private lastModifiedDateField As Date

    Private lastModifiedDateFieldSpecified As Boolean

        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property SurveyId() As String
            Get
                Return Me.surveyIdField
            End Get
            Set
                Me.surveyIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property RespondentId() As String
            Get
                Return Me.respondentIdField
            End Get
            Set
                Me.respondentIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ContactId() As String
            Get
                Return Me.contactIdField
            End Get
            Set
                Me.contactIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property TargetList() As String
            Get
                Return Me.targetListField
            End Get
            Set
                Me.targetListField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as xs:dateTime only when EmailSentDateSpecified is True. If it is absent on
        ''' input, the value stays at Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EmailSentDate() As Date
            Get
                Return Me.emailSentDateField
            End Get
            Set
                Me.emailSentDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property EmailSentDateSpecified() As Boolean
            Get
                Return Me.emailSentDateFieldSpecified
            End Get
            Set
                Me.emailSentDateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmailStatus and EmailType are free text, not enumerations, so any value is carried as
        ''' given.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EmailStatus() As String
            Get
                Return Me.emailStatusField
            End Get
            Set
                Me.emailStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EmailType() As String
            Get
                Return Me.emailTypeField
            End Get
            Set
                Me.emailTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The sender and recipient addresses are plain strings with no format check here.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property FromEmailAddress() As String
            Get
                Return Me.fromEmailAddressField
            End Get
            Set
                Me.fromEmailAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property ToEmailAddress() As String
            Get
                Return Me.toEmailAddressField
            End Get
            Set
                Me.toEmailAddressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, EmailViewed=False with EmailViewedSpecified True writes
        ''' EmailViewed="false", stating the email was not viewed. With the flag False, the question
        ''' is left unanswered.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EmailViewed() As Boolean
            Get
                Return Me.emailViewedField
            End Get
            Set
                Me.emailViewedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property EmailViewedSpecified() As Boolean
            Get
                Return Me.emailViewedFieldSpecified
            End Get
            Set
                Me.emailViewedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmailBounced is not derived from EmailStatus. The two are stored and written
        ''' independently.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property EmailBounced() As Boolean
            Get
                Return Me.emailBouncedField
            End Get
            Set
                Me.emailBouncedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set True for EmailBounced to appear in the output, even when EmailBounced itself
        ''' is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property EmailBouncedSpecified() As Boolean
            Get
                Return Me.emailBouncedFieldSpecified
            End Get
            Set
                Me.emailBouncedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Date controlled by LastModifiedDateSpecified, so the serializer parses and formats it
        ''' as xs:dateTime rather than passing text through.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>
        Public Property LastModifiedDate() As Date
            Get
                Return Me.lastModifiedDateField
            End Get
            Set
                Me.lastModifiedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check this flag before using LastModifiedDate, because Date.MinValue is what a missing
        ''' attribute leaves behind.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property LastModifiedDateSpecified() As Boolean
            Get
                Return Me.lastModifiedDateFieldSpecified
            End Get
            Set
                Me.lastModifiedDateFieldSpecified = value
            End Set
        End Property
        
End Class
End Namespace
