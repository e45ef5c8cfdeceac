' The SOAP client of the CapWiz XC 2.0 service (capwizxc) and the request and response messages that this
' proxy's files lack. Messages that the CapWiz proxy holds in full are taken from it (same service, same
' XML namespace); get_officials_by_address is written from its callers (IG_CapWiz.UpdateProfileDistrictData).
Option Strict Off
Option Explicit On

Namespace ws_CapWiz_2

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="capwizxcBinding", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class capwizxc
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The endpoint comes from the application settings when the client is built. The binding
        ''' name and XML namespace come from the class attribute.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the Url assigned next replaces whatever default
            ' the base set.
            MyBase.New
            ' Url is read once per instance. A later change to the setting affects only clients
            ' built afterwards, and a caller can still assign Url on the instance before a call.
            Me.Url = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.QuadaTix_ws_CapWiz_2_capwizxc
        End Sub

        ''' <summary>
        ''' Document/literal with Bare parameters: the request object is written as the whole SOAP
        ''' body, and the SOAPAction header is the service namespace followed by "#test".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function test(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal test1 As test) As <System.Xml.Serialization.XmlElementAttribute("testResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> testResponse
            ' Invoke looks up the method's SOAP metadata by this name string, so the string must
            ' match the method name. It sends the request synchronously and raises a SoapException
            ' when the service answers with a fault.
            Dim results() As Object = Me.Invoke("test", New Object() {test1})
            ' The reply body element is deserialized into index 0 and cast to the response type
            ' named on the return attribute.
            Return CType(results(0),testResponse)
        End Function

        ''' <summary>
        ''' Same call shape as test. The request and response classes here derive from the
        ''' Belbenix.CapWiz classes, so their XML members are the ones those base classes declare.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#test_auth", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function test_auth(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal test_auth1 As test_auth) As <System.Xml.Serialization.XmlElementAttribute("test_authResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> test_authResponse
            ' Blocks the calling thread until the reply arrives or the HTTP call fails, so calling
            ' it from a UI thread stalls that thread for the round trip.
            Dim results() As Object = Me.Invoke("test_auth", New Object() {test_auth1})
            ' The cast target must match the type named in the return attribute; with Option
            ' Strict Off any mismatch shows up only at run time.
            Return CType(results(0),test_authResponse)
        End Function

        ''' <summary>
        ''' The SOAPAction ends in "#reset_sync_window", and the reply is read as the
        ''' reset_sync_windowResponse element in the same namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#reset_sync_window", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function reset_sync_window(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal reset_sync_window1 As reset_sync_window) As <System.Xml.Serialization.XmlElementAttribute("reset_sync_windowResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> reset_sync_windowResponse
            ' The request is wrapped in a one-element array because Bare style passes exactly one
            ' body element.
            Dim results() As Object = Me.Invoke("reset_sync_window", New Object() {reset_sync_window1})
            ' Returns whatever the service put in reset_sync_windowResponse; this method adds no
            ' checks of its own.
            Return CType(results(0),reset_sync_windowResponse)
        End Function

        ''' <summary>
        ''' The reply element is get_person_informationResponse; the request is serialized as the
        ''' body element in the service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_person_information", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_person_information(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_person_information1 As get_person_information) As <System.Xml.Serialization.XmlElementAttribute("get_person_informationResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_person_informationResponse
            ' The request is passed as it is, so any field left Nothing is simply left out of the
            ' XML.
            Dim results() As Object = Me.Invoke("get_person_information", New Object() {get_person_information1})
            ' A SOAP fault surfaces as an exception from Invoke, never as a Nothing result from
            ' this cast.
            Return CType(results(0),get_person_informationResponse)
        End Function

        ''' <summary>
        ''' The "_plus" call has its own SOAPAction and its own request and response types; it is
        ''' not an overload of get_person_information.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_person_information_plus", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_person_information_plus(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_person_information_plus1 As get_person_information_plus) As <System.Xml.Serialization.XmlElementAttribute("get_person_information_plusResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_person_information_plusResponse
            ' The name string is the only link between this method and its SOAP metadata, so it
            ' must be renamed together with the method.
            Dim results() As Object = Me.Invoke("get_person_information_plus", New Object() {get_person_information_plus1})
            ' Casts the single deserialized reply to get_person_information_plusResponse.
            Return CType(results(0),get_person_information_plusResponse)
        End Function

        ''' <summary>
        ''' The action is "#get_person_officials", and the reply element is
        ''' get_person_officialsResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_person_officials", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_person_officials(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_person_officials1 As get_person_officials) As <System.Xml.Serialization.XmlElementAttribute("get_person_officialsResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_person_officialsResponse
            ' One synchronous round trip per call; there is no batching or caching in this client.
            Dim results() As Object = Me.Invoke("get_person_officials", New Object() {get_person_officials1})
            ' Index 0 is the only result, since the reply body carries one element.
            Return CType(results(0),get_person_officialsResponse)
        End Function

        ''' <summary>
        ''' The action is "#get_person_activity", and the reply element is
        ''' get_person_activityResponse in the service namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_person_activity", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_person_activity(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_person_activity1 As get_person_activity) As <System.Xml.Serialization.XmlElementAttribute("get_person_activityResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_person_activityResponse
            ' Serializes get_person_activity1 as the SOAP body and posts it to Url.
            Dim results() As Object = Me.Invoke("get_person_activity", New Object() {get_person_activity1})
            ' Returns the deserialized reply cast to get_person_activityResponse.
            Return CType(results(0),get_person_activityResponse)
        End Function

        ''' <summary>
        ''' The action is "#get_latest_people"; the request and response types are distinct from the
        ''' "_plus" variant below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_latest_people", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_latest_people(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_latest_people1 As get_latest_people) As <System.Xml.Serialization.XmlElementAttribute("get_latest_peopleResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_latest_peopleResponse
            ' Synchronous call; an HTTP or SOAP failure throws out of this method to the caller.
            Dim results() As Object = Me.Invoke("get_latest_people", New Object() {get_latest_people1})
            ' Casts the reply to get_latest_peopleResponse.
            Return CType(results(0),get_latest_peopleResponse)
        End Function

        ''' <summary>
        ''' The action is "#get_latest_people_plus"; the request type here derives from
        ''' Belbenix.CapWiz.get_latest_people_plus.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_latest_people_plus", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_latest_people_plus(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_latest_people_plus1 As get_latest_people_plus) As <System.Xml.Serialization.XmlElementAttribute("get_latest_people_plusResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_latest_people_plusResponse
            ' Sends the request object as the whole body element under the Bare parameter style.
            Dim results() As Object = Me.Invoke("get_latest_people_plus", New Object() {get_latest_people_plus1})
            ' Casts the reply element to get_latest_people_plusResponse.
            Return CType(results(0),get_latest_people_plusResponse)
        End Function

        ''' <summary>
        ''' The action is "#get_officials_for_latest_people"; the request class derives from the
        ''' Belbenix.CapWiz class of the same name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_officials_for_latest_people", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_officials_for_latest_people(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_officials_for_latest_people1 As get_officials_for_latest_people) As <System.Xml.Serialization.XmlElementAttribute("get_officials_for_latest_peopleResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_officials_for_latest_peopleResponse
            ' The name string must match this method's name for Invoke to find its metadata.
            Dim results() As Object = Me.Invoke("get_officials_for_latest_people", New Object() {get_officials_for_latest_people1})
            ' Returns the reply cast to get_officials_for_latest_peopleResponse.
            Return CType(results(0),get_officials_for_latest_peopleResponse)
        End Function

        ''' <summary>
        ''' The action is "#get_latest_actions", and the reply element is
        ''' get_latest_actionsResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_latest_actions", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_latest_actions(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_latest_actions1 As get_latest_actions) As <System.Xml.Serialization.XmlElementAttribute("get_latest_actionsResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_latest_actionsResponse
            ' Posts the request synchronously to the Url set in the constructor.
            Dim results() As Object = Me.Invoke("get_latest_actions", New Object() {get_latest_actions1})
            ' The single reply element is cast to get_latest_actionsResponse.
            Return CType(results(0),get_latest_actionsResponse)
        End Function

        ''' <summary>
        ''' The action is "#get_latest_messages"; the request class derives from
        ''' Belbenix.CapWiz.get_latest_messages.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.capwiz.com/XC/SOAP2/Services#get_latest_messages", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function get_latest_messages(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> ByVal get_latest_messages1 As get_latest_messages) As <System.Xml.Serialization.XmlElementAttribute("get_latest_messagesResponse", [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")> get_latest_messagesResponse
            ' The request becomes the whole SOAP body; a fault reply throws instead of returning.
            Dim results() As Object = Me.Invoke("get_latest_messages", New Object() {get_latest_messages1})
            ' Casts the reply to get_latest_messagesResponse.
            Return CType(results(0),get_latest_messagesResponse)
        End Function
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class test
        Inherits Global.Belbenix.CapWiz.test
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class testResponse
        Inherits Global.Belbenix.CapWiz.testResponse
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class test_auth
        Inherits Global.Belbenix.CapWiz.test_auth
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class test_authResponse
        Inherits Global.Belbenix.CapWiz.test_authResponse
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class reset_sync_window
        Inherits Global.Belbenix.CapWiz.reset_sync_window
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class reset_sync_windowResponse
        Inherits Global.Belbenix.CapWiz.reset_sync_windowResponse
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_latest_people_plus
        Inherits Global.Belbenix.CapWiz.get_latest_people_plus
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_officials_for_latest_people
        Inherits Global.Belbenix.CapWiz.get_officials_for_latest_people
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_latest_actions
        Inherits Global.Belbenix.CapWiz.get_latest_actions
    End Class

    <System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.capwiz.com/XC/SOAP2/Services")>  _
    Partial Public Class get_latest_messages
        Inherits Global.Belbenix.CapWiz.get_latest_messages
    End Class
End Namespace
