' The request envelope that WC_Intacct posts to the gateway: request > control, operation >
' authentication > login, content > function > get_list or create_gltransaction. No file held these
' classes; they follow the generated classes beside them (same namespace, element names as the
' property names; create_gltransaction and glentry take the element names and order of the schema's
' create_gltransaction in API30). IntacctFunction21.vb holds a fuller [function] that lists every
' operation of the schema; it stays out of the build until the ~190 operation types it names exist,
' and this one carries get_list and create_gltransaction only.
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
    <System.Xml.Serialization.XmlElementAttribute("get_list", GetType(get_list)),  _
     System.Xml.Serialization.XmlElementAttribute("create_gltransaction", GetType(create_gltransaction))>  _
    Public Property Item As Object

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property controlid As String
End Class

''' <summary>
''' A GL journal entry (transaction) to create in a journal: its entries must balance.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_gltransaction
    Public Property journalid As String
    Public Property datecreated As datecreated
    Public Property description As String
    Public Property referenceno As String
    Public Property gltransactionentries As gltransactionentries
End Class

''' <summary>
''' One line of a GL journal entry: trtype is "debit" or "credit", amount is positive; the
''' location and department are left out when Nothing.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class glentry
    Public Property trtype As String
    Public Property amount As String
    Public Property glaccountno As String
    Public Property memo As String
    Public Property locationid As String
    Public Property departmentid As String
End Class
End Namespace
