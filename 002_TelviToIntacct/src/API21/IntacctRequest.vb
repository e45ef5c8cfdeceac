' The request envelope that WC_Intacct posts to the gateway: request > control, operation >
' authentication > login, content > function > get_list. No file held these classes; they follow
' the generated classes beside them (same namespace, element names as the property names).
' IntacctFunction21.vb holds a fuller [function] that lists every operation of the schema; it stays
' out of the build until the ~190 operation types it names exist, and this one carries get_list only.
Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' Root of a gateway request: the sender's control block and one operation.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class request
    Public Property control As control
    Public Property operation As operation
End Class

''' <summary>
''' Sender credentials and ids of a request; the gateway echoes it in its reply with a status.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class control
    Public Property senderid As String
    Public Property password As String
    Public Property controlid As String
    Public Property uniqueid As String
    Public Property dtdversion As String
End Class

''' <summary>
''' The company login and the functions to run under it.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class operation
    Public Property authentication As authentication
    Public Property content As content
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class authentication
    Public Property login As login
End Class

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class login
    Public Property userid As String
    Public Property companyid As String
    Public Property password As String
End Class

''' <summary>
''' The functions of an operation, each written as a function element in order.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class content
    <System.Xml.Serialization.XmlElementAttribute("function")>  _
    Public Property [function] As [function]()
End Class

''' <summary>
''' One function; its controlid comes back on the matching result.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class [function]
    <System.Xml.Serialization.XmlElementAttribute("get_list", GetType(get_list))>  _
    Public Property Item As Object

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property controlid As String
End Class
End Namespace
