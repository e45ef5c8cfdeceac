Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PayPointWS
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub PINlessDebitCheckCompletedEventHandler(ByVal sender As Object, ByVal e As PINlessDebitCheckCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub PaymentStatusCompletedEventHandler(ByVal sender As Object, ByVal e As PaymentStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://govconnect.com/epay")>  _
    Public Enum RecurringPaymentAction
        
        '''<remarks/>
        Unknown = 0
        
        '''<remarks/>
        Create = 1
        
        '''<remarks/>
        Update = 2
        
        '''<remarks/>
        Delete = 3
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RecurringPaymentCRDCompletedEventHandler(ByVal sender As Object, ByVal e As RecurringPaymentCRDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RecurringPaymentInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As RecurringPaymentInquiryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RegistrationCRDCompletedEventHandler(ByVal sender As Object, ByVal e As RegistrationCRDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RegistrationInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As RegistrationInquiryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RegistrationLookupCompletedEventHandler(ByVal sender As Object, ByVal e As RegistrationLookupCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RegistrationLookupFSCompletedEventHandler(ByVal sender As Object, ByVal e As RegistrationLookupFSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RetrievePaymentsCompletedEventHandler(ByVal sender As Object, ByVal e As RetrievePaymentsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RetrievePaymentsExCompletedEventHandler(ByVal sender As Object, ByVal e As RetrievePaymentsExCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RetrievePaymentsFSCompletedEventHandler(ByVal sender As Object, ByVal e As RetrievePaymentsFSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RetrieveSchedulesCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveSchedulesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SettlePaymentCompletedEventHandler(ByVal sender As Object, ByVal e As SettlePaymentCompletedEventArgs)
    
End Namespace
