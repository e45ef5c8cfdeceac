' Holds the XML-serializable types for the remote SOAP API's session header, the per-operation
' result objects and the email-send request. CventSessionHeader travels in the SOAP header. Each
' result class is filled by XmlSerializer from a response and then read by calling code through
' its Success flag, its Errors list of [Error] entries and identifiers such as Id and ReferenceId.
' Every Boolean attribute in the result classes is paired with an XmlIgnore'd Specified flag,
' which the serializer sets only when that attribute was present, so callers must consult it to
' tell a missing value from False. SendEmailRequest goes the other way, carrying CvObject
' recipients from CvObject.vb into an outgoing request.
Option Strict Off
Option Explicit On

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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://api.cvent.com/2006-11"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://api.cvent.com/2006-11", IsNullable:=false)>  _
    Partial Public Class CventSessionHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' As a SoapHeader subclass, an instance of this type is written into the Header section of
        ''' the SOAP envelope rather than into the body. IsNullable False on XmlRoot means the
        ''' serializer never writes this element as an xsi:nil placeholder. Nothing in this class
        ''' sets or checks the session value, so it holds whatever the caller assigned.
        ''' </summary>
        Private cventSessionValueField As String

        Private anyAttrField() As System.Xml.XmlAttribute

        ''' <summary>
        ''' With no XmlAttribute marker, this property is written as a child element of the header,
        ''' unlike the attribute-based properties of the result types. A Nothing value leaves that
        ''' child element out.
        ''' </summary>
        Public Property CventSessionValue() As String
            Get
                Return Me.cventSessionValueField
            End Get
            Set
                Me.cventSessionValueField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAnyAttribute collects every attribute on the header element that no other member
        ''' maps, so unrecognised attributes are kept instead of dropped. Whatever this array holds
        ''' is written back out when the header is serialized again.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class ConversionRateResult

        ''' <summary>
        ''' The serializer creates this object with every field at its default and fills in only
        ''' what the response carries. The same five members (Errors, Id, ReferenceId, Success,
        ''' SuccessSpecified) recur in most result classes below, so the notes on them here apply
        ''' there too.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        ''' <summary>
        ''' XmlArrayItem with IsNullable False writes the array as an Errors wrapper element holding
        ''' one child per entry, and skips Nothing entries instead of writing nil ones. When a
        ''' response has no Errors element the property stays Nothing, so check for Nothing before
        ''' looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        ''' <summary>
        ''' Read from the Id attribute. A Nothing value means the attribute was absent, because the
        ''' serializer supplies no default for strings.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        ''' A plain Boolean, so an absent attribute leaves it at False, which looks the same as an
        ''' explicit false in the reply.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag itself out of the XML. The serializer follows the Specified
        ''' naming convention instead: it writes Success only when this flag is True, and sets the
        ''' flag to True whenever it reads Success. Example: a reply with success="true" yields True
        ''' and True, while a reply without the attribute yields False and False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class [Error]

        ''' <summary>
        ''' One entry inside a result's Errors array. Both members are attributes, so each entry
        ''' appears as an element with no content of its own and all its data in its attributes.
        ''' </summary>
        Private codeField As String

        Private descriptionField As String

        ''' <summary>
        ''' Carried as a string rather than an enum, so codes this client does not anticipate still
        ''' deserialize instead of making the read fail.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class SessionRegActionResult

        ''' <summary>
        ''' Matches ConversionRateResult member for member, but it is a distinct type with no common
        ''' base. Code that handles results generically must treat each class separately or rely on
        ''' late binding, which Option Strict Off in this file permits.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class ValidateInviteeResult

        ''' <summary>
        ''' This class has no Id. InviteeID takes that position, and three status flags sit beside
        ''' Success, each with its own Specified companion. Read every flag together with its
        ''' companion: Registered True with RegisteredSpecified True means the reply said so, while
        ''' Registered False with RegisteredSpecified False means the reply was silent on it.
        ''' </summary>
        Private errorsField() As [Error]

        Private referenceIdField As String

        Private inviteeIDField As String

        Private registeredField As Boolean

        Private registeredFieldSpecified As Boolean

        Private paidInFullField As Boolean

        Private paidInFullFieldSpecified As Boolean

        Private checkedInField As Boolean

        Private checkedInFieldSpecified As Boolean

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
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
        ''' The attribute keeps the ID capitalization of the property, unlike the Id used in other
        ''' results. Matching is case-sensitive, so the two spellings are not interchangeable.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property InviteeID() As String
            Get
                Return Me.inviteeIDField
            End Get
            Set
                Me.inviteeIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Registered() As Boolean
            Get
                Return Me.registeredField
            End Get
            Set
                Me.registeredField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegisteredSpecified() As Boolean
            Get
                Return Me.registeredFieldSpecified
            End Get
            Set
                Me.registeredFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PaidInFull() As Boolean
            Get
                Return Me.paidInFullField
            End Get
            Set
                Me.paidInFullField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PaidInFullSpecified() As Boolean
            Get
                Return Me.paidInFullFieldSpecified
            End Get
            Set
                Me.paidInFullFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CheckedIn() As Boolean
            Get
                Return Me.checkedInField
            End Get
            Set
                Me.checkedInField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CheckedInSpecified() As Boolean
            Get
                Return Me.checkedInFieldSpecified
            End Get
            Set
                Me.checkedInFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Attribute order carries no meaning in XML, so moving this property before or after the
        ''' three status flags does not change what a reply deserializes to.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreateRFPResult

        ''' <summary>
        ''' Adds a Code attribute between Id and ReferenceId. Apart from that it has the common
        ''' result shape.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private codeField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' This Code is an attribute of the result itself. It is separate from the Code on each
        ''' [Error] entry, and nothing in this code links the two.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreateTransactionResult

        ''' <summary>
        ''' The Serializable attribute lets runtime serializers copy the private fields directly,
        ''' bypassing the properties. Renaming a backing field such as successFieldSpecified
        ''' therefore changes that format, even though the XML output stays the same.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class DeleteRateHistoryResult

        ''' <summary>
        ''' DebuggerStepThrough on each of these classes makes the debugger step over their
        ''' accessors. Stepping into a property of this class from calling code goes straight past
        ''' its getter or setter.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreateRateHistoryResult

        ''' <summary>
        ''' Partial lets another file add members to this class without editing this declaration.
        ''' Any public read-write property added that way will also be serialized unless it is
        ''' marked XmlIgnore.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CopyEventResult

        ''' <summary>
        ''' Every result class from ConversionRateResult onward shares the schema namespace that
        ''' CvObject uses, while CventSessionHeader sits in a different one. Keeping each XmlType
        ''' namespace as it is keeps these classes matched to the service's schema types.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreateNoRegEventResult

        ''' <summary>
        ''' Every setter assigns without checks, so code that receives a result can alter it, and
        ''' later readers of the same instance see those changes.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class ManageUserGroupResult

        ''' <summary>
        ''' Example: a reply carrying success="false" and two Error children yields Success False,
        ''' SuccessSpecified True and an Errors array of length 2. A reply with neither yields
        ''' False, False and Nothing.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class DeleteUserResult

        ''' <summary>
        ''' Id and ReferenceId are strings that are never parsed. Numeric-looking or GUID-looking
        ''' values are kept exactly as sent, including leading zeros and letter case.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class UpdateUserResult

        ''' <summary>
        ''' An Errors wrapper element with no children deserializes to a zero-length array, not
        ''' Nothing. Code deciding whether any errors arrived must therefore treat Nothing and
        ''' length 0 alike.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreatePostEventFeedbackResult

        ''' <summary>
        ''' When an instance is serialized, for example for logging, Success is written only if
        ''' SuccessSpecified has been set to True. Assigning Success alone leaves the attribute out.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreateSurveyAnswerResult

        ''' <summary>
        ''' XmlSerializer needs the parameterless constructor this class gets by declaring none.
        ''' Adding a constructor with parameters without also keeping a parameterless one would make
        ''' deserialization of this type fail.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class CreateUserResult

        ''' <summary>
        ''' Errors here uses the same [Error] type as every other result, so a change to the
        ''' attributes of [Error] affects all of them at once.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class SendEmailResult

        ''' <summary>
        ''' XmlArrayItem on Errors gives no element name, so each item element is named after the
        ''' [Error] type. Renaming that class without supplying an ElementName would change the
        ''' element name the serializer expects.
        ''' </summary>
        Private errorsField() As [Error]

        Private idField As String

        Private referenceIdField As String

        Private successField As Boolean

        Private successFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property Errors() As [Error]()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        Public Property Success() As Boolean
            Get
                Return Me.successField
            End Get
            Set
                Me.successField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SuccessSpecified() As Boolean
            Get
                Return Me.successFieldSpecified
            End Get
            Set
                Me.successFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.cvent.com/api/2006-11")>  _
    Partial Public Class SendEmailRequest

        ''' <summary>
        ''' Unlike the result classes, the values here are set by calling code and written out by
        ''' the serializer. RecipientId is declared with the CvObject base type, so each entry may
        ''' be any subclass in CvObject's XmlInclude list. Each entry is written with an xsi:type
        ''' marker naming its actual subclass, and carries the attributes that subclass defines.
        ''' </summary>
        Private recipientIdField() As CvObject

        Private activityTypeField As ActivityType

        Private activityIdField As String

        Private emailTemplateNameField As EmailTemplate

        Private resendToPreviousRecipientsField As Boolean

        Private emailNameField As String

        ''' <summary>
        ''' Each item is written as a CvObject-named element, and IsNullable False skips Nothing
        ''' entries. Example: three entries whose middle one is Nothing produce two child elements,
        ''' and a Nothing array produces no RecipientId element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property RecipientId() As CvObject()
            Get
                Return Me.recipientIdField
            End Get
            Set
                Me.recipientIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Enum attributes are written by member name. With no Specified companion this value is
        ''' always written, so an unassigned field is sent as the enum's zero value; set it
        ''' explicitly.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ActivityType() As ActivityType
            Get
                Return Me.activityTypeField
            End Get
            Set
                Me.activityTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ActivityId() As String
            Get
                Return Me.activityIdField
            End Get
            Set
                Me.activityIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Typed as the EmailTemplate enum rather than a string, so only names defined in that enum
        ''' can be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailTemplateName() As EmailTemplate
            Get
                Return Me.emailTemplateNameField
            End Get
            Set
                Me.emailTemplateNameField = value
            End Set
        End Property

        ''' <summary>
        ''' No Specified companion, so this Boolean is always written. Leaving it unset sends false
        ''' rather than omitting the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ResendToPreviousRecipients() As Boolean
            Get
                Return Me.resendToPreviousRecipientsField
            End Get
            Set
                Me.resendToPreviousRecipientsField = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing EmailName is left out of the request, while an empty string is written as an
        ''' empty attribute. The serializer produces different XML for the two.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property EmailName() As String
            Get
                Return Me.emailNameField
            End Get
            Set
                Me.emailNameField = value
            End Set
        End Property
    End Class
End Namespace
