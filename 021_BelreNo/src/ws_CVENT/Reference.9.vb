' Enumerations and delegates for a SOAP client live here, inside the ws_CVENT namespace, which is
' declared twice in this file; Visual Basic merges both blocks into one namespace, so CvSearchType
' sits beside the others. Option Strict makes implicit narrowing conversions and late binding
' compile errors, and Option Explicit requires every variable to be declared. Each enum carries
' XmlTypeAttribute with the same schema namespace, so XmlSerializer reads and writes it as text in
' that namespace. Each delegate pairs a sender with its own matching CompletedEventArgs type.
Option Strict On
Option Explicit On


Namespace ws_CVENT
    
    ''' <summary>
    ''' XmlSerializer writes an enum member as text, not as its number. A member with
    ''' XmlEnumAttribute goes on the wire as that attribute's string, so NoResponse is read and
    ''' written as "No Response" with the space. A member without one uses its own name, so renaming
    ''' Accepted or Cancelled changes the XML it accepts and emits. Bracketed names such as [Event]
    ''' only escape Visual Basic keywords and still serialize as Event. The underlying Integer
    ''' values count from 0 in declaration order, so reordering members changes any value cast to or
    ''' stored as a number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum InviteeStatus
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("No Response")>  _
        [NoResponse]
        
        '''<remarks/>
        Accepted
        
        '''<remarks/>
        Declined
        
        '''<remarks/>
        Visited
        
        '''<remarks/>
        Waitlisted
        
        '''<remarks/>
        Cancelled
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Pending Approval")>  _
        PendingApproval
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Denied Approval")>  _
        DeniedApproval
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum RegistrationAction
        
        '''<remarks/>
        Register
        
        '''<remarks/>
        Decline
        
        '''<remarks/>
        Waitlist
        
        '''<remarks/>
        Cancel
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum AttendeeType
        
        '''<remarks/>
        [Event]
        
        '''<remarks/>
        [Session]
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum ProductType
        
        '''<remarks/>
        [Event]
        
        '''<remarks/>
        [Session]
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum SessionRegActionType
        
        '''<remarks/>
        Register
        
        '''<remarks/>
        Unregister
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum TransactionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Online Charge")>  _
        OnlineCharge
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Online Refund")>  _
        OnlineRefund
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Offline Charge")>  _
        OfflineCharge
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Offline Refund")>  _
        OfflineRefund
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum ActivityType
        
        '''<remarks/>
        [Event]
        
        '''<remarks/>
        Survey
        
        '''<remarks/>
        Campaigns
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum ManageDistributionListAction
        
        '''<remarks/>
        Add
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Add as Pending")>  _
        AddasPending
        
        '''<remarks/>
        Remove
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum RespondentStatus
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("No Response")>  _
        [NoResponse]
        
        '''<remarks/>
        Visited
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Partial Response")>  _
        PartialResponse
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Complete Response")>  _
        CompleteResponse
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Disqualified Response")>  _
        DisqualifiedResponse
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum ManageGroupAction
        
        '''<remarks/>
        Add
        
        '''<remarks/>
        Remove
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum EmailTemplate
        
        '''<remarks/>
        Invitation
        
        '''<remarks/>
        CustomInviteeMessage
        
        '''<remarks/>
        InvitationReminder
        
        '''<remarks/>
        CustomUndecidedMessage
        
        '''<remarks/>
        RegistrationConfirmation
        
        '''<remarks/>
        EventReminder
        
        '''<remarks/>
        CustomAttendeeMessage
        
        '''<remarks/>
        ModificationConfirmation
        
        '''<remarks/>
        CancellationConfirmation
        
        '''<remarks/>
        Regret
        
        '''<remarks/>
        CustomDeclineeMessage
        
        '''<remarks/>
        PostEventFollowUp
        
        '''<remarks/>
        CustomAttendedMessage
        
        '''<remarks/>
        ApprovalDenied
        
        '''<remarks/>
        ApprovalPending
        
        '''<remarks/>
        CustomEmail
        
        '''<remarks/>
        SurveyInvitation
        
        '''<remarks/>
        SurveyCustomInviteeMessage
        
        '''<remarks/>
        SurveyReminder
        
        '''<remarks/>
        SurveyCustomNoResponseMessage
        
        '''<remarks/>
        SurveyPartiallyCompleteMessage
        
        '''<remarks/>
        SurveyCustomMessageToPartials
        
        '''<remarks/>
        SurveyCompletionMessage
        
        '''<remarks/>
        SurveyCustomMessageToRespondents
        
        '''<remarks/>
        SurveyCustomEmail
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum CvObjectType
        
        '''<remarks/>
        Contact
        
        '''<remarks/>
        [Event]
        
        '''<remarks/>
        Invitee
        
        '''<remarks/>
        Registration
        
        '''<remarks/>
        Respondent
        
        '''<remarks/>
        Response
        
        '''<remarks/>
        Survey
        
        '''<remarks/>
        Transaction
        
        '''<remarks/>
        Travel
        
        '''<remarks/>
        ContactGroup
        
        '''<remarks/>
        EventEmailHistory
        
        '''<remarks/>
        Budget
        
        '''<remarks/>
        BudgetItem
        
        '''<remarks/>
        User
        
        '''<remarks/>
        UserGroup
        
        '''<remarks/>
        UserRole
        
        '''<remarks/>
        MeetingRequestUser
        
        '''<remarks/>
        MeetingRequest
        
        '''<remarks/>
        RFP
        
        '''<remarks/>
        Proposal
        
        '''<remarks/>
        SupplierRFP
        
        '''<remarks/>
        SupplierProposal
        
        '''<remarks/>
        RateHistory
        
        '''<remarks/>
        EventQuestion
        
        '''<remarks/>
        SurveyEmailHistory
        
        '''<remarks/>
        Supplier
        
        '''<remarks/>
        EventDetail
        
        '''<remarks/>
        Guest
        
        '''<remarks/>
        Campaign
        
        '''<remarks/>
        DistributionList
        
        '''<remarks/>
        EMarketingEmailHistory
        
        '''<remarks/>
        Approver
        
        '''<remarks/>
        SurveyQuestion
        
        '''<remarks/>
        Appointment
        
        '''<remarks/>
        AppointmentAttendee
        
        '''<remarks/>
        Speaker
        
        '''<remarks/>
        TableAssignment
        
        '''<remarks/>
        ConversionRate
        
        '''<remarks/>
        EventCards
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum CvVisibilityType
        
        '''<remarks/>
        [Event]
        
        '''<remarks/>
        Survey
        
        '''<remarks/>
        RFP
        
        '''<remarks/>
        Campaign
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Meeting Requests")>  _
        MeetingRequests
        
        '''<remarks/>
        RFI
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Document Security")>  _
        DocumentSecurity
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum CvUserType
        
        '''<remarks/>
        Application
        
        '''<remarks/>
        Requester
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum CvSearchOperatorType
        
        '''<remarks/>
        Equals
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Not Equal to")>  _
        [NotEqualto]
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Less than")>  _
        [Lessthan]
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Greater than")>  _
        [Greaterthan]
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Less than or Equal to")>  _
        LessthanorEqualto
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Greater than or Equal to")>  _
        GreaterthanorEqualto
        
        '''<remarks/>
        Contains
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Does not Contain")>  _
        [DoesnotContain]
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Starts with")>  _
        Startswith
        
        '''<remarks/>
        Includes
        
        '''<remarks/>
        Excludes
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum PrimaryAddressType
        
        '''<remarks/>
        Work
        
        '''<remarks/>
        Home
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum DistributionListSecurityType
        
        '''<remarks/>
        [Public]
        
        '''<remarks/>
        <System.Xml.Serialization.XmlEnumAttribute("Semi-Private")>  _
        SemiPrivate
        
        '''<remarks/>
        [Private]
    End Enum
End Namespace

Namespace ws_CVENT
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Public Enum CvSearchType
        
        '''<remarks/>
        AndSearch
        
        '''<remarks/>
        OrSearch
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CheckInCompletedEventHandler(ByVal sender As Object, ByVal e As CheckInCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CopyEventCompletedEventHandler(ByVal sender As Object, ByVal e As CopyEventCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateApproverCompletedEventHandler(ByVal sender As Object, ByVal e As CreateApproverCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateBudgetItemCompletedEventHandler(ByVal sender As Object, ByVal e As CreateBudgetItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateContactCompletedEventHandler(ByVal sender As Object, ByVal e As CreateContactCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateContactGroupCompletedEventHandler(ByVal sender As Object, ByVal e As CreateContactGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateConversionRateCompletedEventHandler(ByVal sender As Object, ByVal e As CreateConversionRateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateDistributionListCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDistributionListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateNoRegEventCompletedEventHandler(ByVal sender As Object, ByVal e As CreateNoRegEventCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreatePostEventFeedbackCompletedEventHandler(ByVal sender As Object, ByVal e As CreatePostEventFeedbackCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateRFPCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRFPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateRateHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRateHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateSurveyAnswerCompletedEventHandler(ByVal sender As Object, ByVal e As CreateSurveyAnswerCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As CreateTransactionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CreateUserCompletedEventHandler(ByVal sender As Object, ByVal e As CreateUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DeleteApproverCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteApproverCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DeleteBudgetItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteBudgetItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DeleteContactCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteContactCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DeleteConversionRateCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteConversionRateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DeleteRateHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteRateHistoryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DeleteUserCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DescribeCvObjectCompletedEventHandler(ByVal sender As Object, ByVal e As DescribeCvObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DescribeGlobalCompletedEventHandler(ByVal sender As Object, ByVal e As DescribeGlobalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetUpdatedCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdatedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LoginCompletedEventHandler(ByVal sender As Object, ByVal e As LoginCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ManageContactGroupMembersCompletedEventHandler(ByVal sender As Object, ByVal e As ManageContactGroupMembersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ManageDistributionListMembersCompletedEventHandler(ByVal sender As Object, ByVal e As ManageDistributionListMembersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ManageUserGroupCompletedEventHandler(ByVal sender As Object, ByVal e As ManageUserGroupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SearchCompletedEventHandler(ByVal sender As Object, ByVal e As SearchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SessionRegActionCompletedEventHandler(ByVal sender As Object, ByVal e As SessionRegActionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SimpleEventRegistrationCompletedEventHandler(ByVal sender As Object, ByVal e As SimpleEventRegistrationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub TransferInviteeCompletedEventHandler(ByVal sender As Object, ByVal e As TransferInviteeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UpdateApproverCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateApproverCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UpdateContactCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateContactCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UpdateInviteeInternalInfoCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateInviteeInternalInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UpdateUserCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateUserCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UpsertContactCompletedEventHandler(ByVal sender As Object, ByVal e As UpsertContactCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ValidateInviteeCompletedEventHandler(ByVal sender As Object, ByVal e As ValidateInviteeCompletedEventArgs)
End Namespace
