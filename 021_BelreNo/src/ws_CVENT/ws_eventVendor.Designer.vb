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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class EventDetail
        Inherits CvObject
        
        Private planningStatusHistoryField() As PlanningStatusHistory
        
        Private processFormDetailField() As ProcessFormDetail
        
        Private eventRoleDetailField() As EventRoleDetail
        
        Private fAQDetailField() As FAQDetail
        
        Private staffDetailField() As StaffDetail
        
        Private feesField() As Fees
        
        Private eventCodeField As String
        
        Private eventTitleField As String
        
        Private eventDescriptionField As String
        
        Private eventStatusField As String
        
        Private eventSummaryHeaderField As String
        
        Private planningStatusField As String
        
        Private requestIDField As String
        
        Private requestNameField As String
        
        Private requestStatusField As String
        
        Private requestCodeField As String
        
        Private requesterFirstNameField As String
        
        Private requesterLastNameField As String
        
        Private requesterIDField As String
        
        Private requestSubmittedDateField As Date
        
        Private requestSubmittedDateFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute("PlanningStatusHistory")>  _
        Public Property PlanningStatusHistory() As PlanningStatusHistory()
            Get
                Return Me.planningStatusHistoryField
            End Get
            Set
                Me.planningStatusHistoryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("ProcessFormDetail")>  _
        Public Property ProcessFormDetail() As ProcessFormDetail()
            Get
                Return Me.processFormDetailField
            End Get
            Set
                Me.processFormDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("EventRoleDetail")>  _
        Public Property EventRoleDetail() As EventRoleDetail()
            Get
                Return Me.eventRoleDetailField
            End Get
            Set
                Me.eventRoleDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("FAQDetail")>  _
        Public Property FAQDetail() As FAQDetail()
            Get
                Return Me.fAQDetailField
            End Get
            Set
                Me.fAQDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("StaffDetail")>  _
        Public Property StaffDetail() As StaffDetail()
            Get
                Return Me.staffDetailField
            End Get
            Set
                Me.staffDetailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("Fees")>  _
        Public Property Fees() As Fees()
            Get
                Return Me.feesField
            End Get
            Set
                Me.feesField = value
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
        Public Property EventStatus() As String
            Get
                Return Me.eventStatusField
            End Get
            Set
                Me.eventStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EventSummaryHeader() As String
            Get
                Return Me.eventSummaryHeaderField
            End Get
            Set
                Me.eventSummaryHeaderField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestID() As String
            Get
                Return Me.requestIDField
            End Get
            Set
                Me.requestIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestName() As String
            Get
                Return Me.requestNameField
            End Get
            Set
                Me.requestNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestStatus() As String
            Get
                Return Me.requestStatusField
            End Get
            Set
                Me.requestStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestCode() As String
            Get
                Return Me.requestCodeField
            End Get
            Set
                Me.requestCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequesterFirstName() As String
            Get
                Return Me.requesterFirstNameField
            End Get
            Set
                Me.requesterFirstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequesterLastName() As String
            Get
                Return Me.requesterLastNameField
            End Get
            Set
                Me.requesterLastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequesterID() As String
            Get
                Return Me.requesterIDField
            End Get
            Set
                Me.requesterIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestSubmittedDate() As Date
            Get
                Return Me.requestSubmittedDateField
            End Get
            Set
                Me.requestSubmittedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RequestSubmittedDateSpecified() As Boolean
            Get
                Return Me.requestSubmittedDateFieldSpecified
            End Get
            Set
                Me.requestSubmittedDateFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class PlanningStatusHistory
        
        Private oldStatusField As String
        
        Private newStatusField As String
        
        Private actionDateField As Date
        
        Private actionDateFieldSpecified As Boolean
        
        Private modifiedByField As String
        
        Private commentsField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property OldStatus() As String
            Get
                Return Me.oldStatusField
            End Get
            Set
                Me.oldStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NewStatus() As String
            Get
                Return Me.newStatusField
            End Get
            Set
                Me.newStatusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ActionDate() As Date
            Get
                Return Me.actionDateField
            End Get
            Set
                Me.actionDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ActionDateSpecified() As Boolean
            Get
                Return Me.actionDateFieldSpecified
            End Get
            Set
                Me.actionDateFieldSpecified = value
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
        Public Property Comments() As String
            Get
                Return Me.commentsField
            End Get
            Set
                Me.commentsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class ProcessFormDetail
        
        Private idField As String
        
        Private nameField As String
        
        Private statusField As String
        
        Private submittedByField As String
        
        Private submittedDateField As Date
        
        Private submittedDateFieldSpecified As Boolean
        
        Private lastModifiedByField As String
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        Public Property SubmittedBy() As String
            Get
                Return Me.submittedByField
            End Get
            Set
                Me.submittedByField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SubmittedDate() As Date
            Get
                Return Me.submittedDateField
            End Get
            Set
                Me.submittedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SubmittedDateSpecified() As Boolean
            Get
                Return Me.submittedDateFieldSpecified
            End Get
            Set
                Me.submittedDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property LastModifiedBy() As String
            Get
                Return Me.lastModifiedByField
            End Get
            Set
                Me.lastModifiedByField = value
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class EventRoleDetail
        
        Private assigneeIDField As String
        
        Private assigneeFirstNameField As String
        
        Private assigneeLastNameField As String
        
        Private assigneeEmailAddressField As String
        
        Private assignedRoleField As String
        
        Private assignedByField As String
        
        Private assignedDateField As Date
        
        Private assignedDateFieldSpecified As Boolean
        
        Private emailCommentsField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AssigneeID() As String
            Get
                Return Me.assigneeIDField
            End Get
            Set
                Me.assigneeIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AssigneeFirstName() As String
            Get
                Return Me.assigneeFirstNameField
            End Get
            Set
                Me.assigneeFirstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AssigneeLastName() As String
            Get
                Return Me.assigneeLastNameField
            End Get
            Set
                Me.assigneeLastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AssigneeEmailAddress() As String
            Get
                Return Me.assigneeEmailAddressField
            End Get
            Set
                Me.assigneeEmailAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AssignedRole() As String
            Get
                Return Me.assignedRoleField
            End Get
            Set
                Me.assignedRoleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AssignedBy() As String
            Get
                Return Me.assignedByField
            End Get
            Set
                Me.assignedByField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AssignedDate() As Date
            Get
                Return Me.assignedDateField
            End Get
            Set
                Me.assignedDateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AssignedDateSpecified() As Boolean
            Get
                Return Me.assignedDateFieldSpecified
            End Get
            Set
                Me.assignedDateFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailComments() As String
            Get
                Return Me.emailCommentsField
            End Get
            Set
                Me.emailCommentsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class FAQDetail
        
        Private questionField As String
        
        Private answerField As String
        
        Private sequenceField As Integer
        
        Private sequenceFieldSpecified As Boolean
        
        Private languageField As String
        
        Private activeField As Boolean
        
        Private activeFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Question() As String
            Get
                Return Me.questionField
            End Get
            Set
                Me.questionField = value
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
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Sequence() As Integer
            Get
                Return Me.sequenceField
            End Get
            Set
                Me.sequenceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SequenceSpecified() As Boolean
            Get
                Return Me.sequenceFieldSpecified
            End Get
            Set
                Me.sequenceFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Language() As String
            Get
                Return Me.languageField
            End Get
            Set
                Me.languageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ActiveSpecified() As Boolean
            Get
                Return Me.activeFieldSpecified
            End Get
            Set
                Me.activeFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class StaffDetail
        
        Private staffFirstNameField As String
        
        Private staffLastNameField As String
        
        Private staffRoleField As String
        
        Private staffEmailAddressField As String
        
        Private displayOnWebsiteField As Boolean
        
        Private displayOnWebsiteFieldSpecified As Boolean
        
        Private staffAddress1Field As String
        
        Private staffAddress2Field As String
        
        Private staffAddress3Field As String
        
        Private staffCityField As String
        
        Private staffStateField As String
        
        Private staffStateCodeField As String
        
        Private staffPostalCodeField As String
        
        Private staffCountryField As String
        
        Private staffCountryCodeField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffFirstName() As String
            Get
                Return Me.staffFirstNameField
            End Get
            Set
                Me.staffFirstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffLastName() As String
            Get
                Return Me.staffLastNameField
            End Get
            Set
                Me.staffLastNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffRole() As String
            Get
                Return Me.staffRoleField
            End Get
            Set
                Me.staffRoleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffEmailAddress() As String
            Get
                Return Me.staffEmailAddressField
            End Get
            Set
                Me.staffEmailAddressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property DisplayOnWebsite() As Boolean
            Get
                Return Me.displayOnWebsiteField
            End Get
            Set
                Me.displayOnWebsiteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DisplayOnWebsiteSpecified() As Boolean
            Get
                Return Me.displayOnWebsiteFieldSpecified
            End Get
            Set
                Me.displayOnWebsiteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffAddress1() As String
            Get
                Return Me.staffAddress1Field
            End Get
            Set
                Me.staffAddress1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffAddress2() As String
            Get
                Return Me.staffAddress2Field
            End Get
            Set
                Me.staffAddress2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffAddress3() As String
            Get
                Return Me.staffAddress3Field
            End Get
            Set
                Me.staffAddress3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffCity() As String
            Get
                Return Me.staffCityField
            End Get
            Set
                Me.staffCityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffState() As String
            Get
                Return Me.staffStateField
            End Get
            Set
                Me.staffStateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffStateCode() As String
            Get
                Return Me.staffStateCodeField
            End Get
            Set
                Me.staffStateCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffPostalCode() As String
            Get
                Return Me.staffPostalCodeField
            End Get
            Set
                Me.staffPostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffCountry() As String
            Get
                Return Me.staffCountryField
            End Get
            Set
                Me.staffCountryField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property StaffCountryCode() As String
            Get
                Return Me.staffCountryCodeField
            End Get
            Set
                Me.staffCountryCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Class Fees
        
        Private feeIDField As String
        
        Private feeNameField As String
        
        Private feeAmountField As Double
        
        Private feeAmountFieldSpecified As Boolean
        
        Private productIDField As String
        
        Private productNameField As String
        
        Private activeField As Boolean
        
        Private activeFieldSpecified As Boolean
        
        Private createdDateField As Date
        
        Private createdDateFieldSpecified As Boolean
        
        Private lastModifiedDateField As Date
        
        Private lastModifiedDateFieldSpecified As Boolean
        
        Private gLNameField As String
        
        Private gLDescriptionField As String
        
        Private gLCodeField As String
        
        Private gLIDField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FeeID() As String
            Get
                Return Me.feeIDField
            End Get
            Set
                Me.feeIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FeeName() As String
            Get
                Return Me.feeNameField
            End Get
            Set
                Me.feeNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FeeAmount() As Double
            Get
                Return Me.feeAmountField
            End Get
            Set
                Me.feeAmountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FeeAmountSpecified() As Boolean
            Get
                Return Me.feeAmountFieldSpecified
            End Get
            Set
                Me.feeAmountFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ProductID() As String
            Get
                Return Me.productIDField
            End Get
            Set
                Me.productIDField = value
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
        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ActiveSpecified() As Boolean
            Get
                Return Me.activeFieldSpecified
            End Get
            Set
                Me.activeFieldSpecified = value
            End Set
        End Property
        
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
        Public Property GLName() As String
            Get
                Return Me.gLNameField
            End Get
            Set
                Me.gLNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GLDescription() As String
            Get
                Return Me.gLDescriptionField
            End Get
            Set
                Me.gLDescriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GLCode() As String
            Get
                Return Me.gLCodeField
            End Get
            Set
                Me.gLCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property GLID() As String
            Get
                Return Me.gLIDField
            End Get
            Set
                Me.gLIDField = value
            End Set
        End Property
    End Class
End Namespace
