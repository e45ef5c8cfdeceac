' Schema element types and enums that the API21 classes in the build use and that no file held.
' Written from their callers: the date parts follow postingdate, the choice enums list the element
' names of the property they identify, the yes/no attribute enums take "true" and "false".
Imports System.Xml.Serialization

Namespace API21

''' <summary>
''' A date as separate text parts, like postingdate.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class exchratedate
    ''' <summary>
    ''' Each part is plain text that no code here checks or pads. A caller that fills it the way
    ''' CreateGLTransaction fills datecreated, with Date.Month.ToString(), sends March 5 as month
    ''' "3" and day "5", not "03" and "05".
    ''' </summary>
    Public Property year As String
    Public Property month As String
    Public Property day As String
End Class

''' <summary>
''' A date as separate text parts, like postingdate.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class paymentdate
    ''' <summary>
    ''' The same year, month and day text parts as exchratedate, but in a separate type, so a change
    ''' to one date type leaves the others as they are.
    ''' </summary>
    Public Property year As String
    Public Property month As String
    Public Property day As String
End Class

''' <summary>
''' A date as separate text parts, like postingdate.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class receiveddate
    ''' <summary>
    ''' The parts are written as child elements named year, month and day. A part left Nothing is
    ''' omitted from the XML rather than sent empty.
    ''' </summary>
    Public Property year As String
    Public Property month As String
    Public Property day As String
End Class

''' <summary>
''' One custom field: its name and the value it holds.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class customfield
    ''' <summary>
    ''' Both the name and the value are sent as text. A number or date in customfieldvalue must
    ''' already be formatted the way the gateway expects.
    ''' </summary>
    Public Property customfieldname As String
    Public Property customfieldvalue As String
End Class

''' <summary>
''' One line of an invoice or receipt.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class lineitem
    ''' <summary>
    ''' This has the same fields as glentry but no trtype, so a line here carries no debit or credit
    ''' side. amount is text, so the caller sets its decimal format. For example, 12.5 goes out
    ''' exactly as the caller wrote it.
    ''' </summary>
    Public Property glaccountno As String
    Public Property amount As String
    Public Property memo As String
    Public Property locationid As String
    Public Property departmentid As String
End Class

''' <summary>
''' Entries of a GL transaction, each written as a glentry element.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class gltransactionentries
    ''' <summary>
    ''' Each array item becomes a sibling glentry element directly under gltransactionentries, with
    ''' no extra wrapper. CreateGLTransaction fills this from Entries.ToArray(), so an empty list
    ''' writes no glentry at all.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("glentry")>  _
    Public Property glentry As glentry()
End Class

''' <summary>
''' Attachments of a supporting document; nothing reads them, so no attachment type is declared.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class attachments
End Class

''' <summary>
''' XmlSerializer writes an enum as its member's name, so [true] goes out as the text "true". The
''' brackets are needed because True and False are Visual Basic keywords.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum update_savingsaccountSet_nulls
    ''' <summary>
    ''' Member order sets the underlying values, so [true] is 0. A field of this type that is never
    ''' assigned therefore serializes as "true".
    ''' </summary>
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum update_savingsaccountExternalkey
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum update_employeeSet_nulls
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum update_employeeExternalkey
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum update_checkingaccountSet_nulls
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum update_checkingaccountExternalkey
    [true]
    [false]
End Enum

''' <summary>
''' This is the same true/false pair as the other yes/no enums. Each is its own type, so a value of
''' one must be cast to be used as another.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum get_listShowprivate
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum getExternalkey
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum delete_employeeExternalkey
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum create_employeeIgnoreduplicates
    [true]
    [false]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum create_contactIgnoreduplicates
    [true]
    [false]
End Enum

''' <summary>
''' The member names are the exact text written for a sort order, so they must stay lower case.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum sortfieldOrder
    [asc]
    [desc]
End Enum

''' <summary>
''' [and] and [or] need brackets because And and Or are Visual Basic keywords. They are written as
''' "and" and "or".
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum logicalLogical_operator
    [and]
    [or]
End Enum

''' <summary>
''' The objects WC_Intacct lists.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum get_listObject
    ''' <summary>
    ''' The member name is used three ways. It is the get_list object value. PostRequest uses it as
    ''' the function's controlid. ReadList selects reply elements named "a:" plus the name, so
    ''' listing department reads department elements into the department type. A new member needs a
    ''' type with a matching element name.
    ''' </summary>
    [department]
    [location]
    [glaccount]
    [journal]
End Enum

<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1")>  _
Public Enum getObject
    ''' <summary>
    ''' Unlike get_listObject, this enum has no journal member.
    ''' </summary>
    [department]
    [location]
    [glaccount]
End Enum

''' <summary>
''' IncludeInSchema:=False keeps this enum out of exported schemas. Its member names are element
''' names, so renaming a member changes which element is written or matched.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum ItemsChoiceType2
    [exchrate]
    [exchratedate]
    [exchratetype]
End Enum

''' <summary>
''' Four enums with these same two members are declared. They are separate types, so one cannot
''' stand in for another without a cast.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum ItemChoiceType2
    [servicechargeaccountlabel]
    [servicechargeglaccount]
End Enum

<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum ItemChoiceType3
    [servicechargeaccountlabel]
    [servicechargeglaccount]
End Enum

<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum ItemChoiceType4
    [servicechargeaccountlabel]
    [servicechargeglaccount]
End Enum

<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum ItemChoiceType5
    [servicechargeaccountlabel]
    [servicechargeglaccount]
End Enum

<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum Item1ChoiceType
    ''' <summary>
    ''' Member order gives interestearnedaccountlabel the value 0. An unset field of this type
    ''' therefore selects that member.
    ''' </summary>
    [interestearnedaccountlabel]
    [interestearnedglaccount]
End Enum

<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum Item1ChoiceType1
    [interestearnedaccountlabel]
    [interestearnedglaccount]
End Enum

<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum Item1ChoiceType2
    [interestearnedaccountlabel]
    [interestearnedglaccount]
End Enum

<System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema:=false)>  _
Public Enum Item1ChoiceType3
    [interestearnedaccountlabel]
    [interestearnedglaccount]
End Enum

End Namespace
