' Holds the values of a set of XML request elements as plain property bags that
' System.Xml.Serialization.XmlSerializer writes and reads, with one root element per class, named
' after the class and placed in no namespace. Each class keeps every value in a private field and
' exposes it through a public property whose getter returns the field and whose setter stores the
' incoming value, so nothing is checked or converted here. Properties marked XmlAttribute become
' attributes on the root element. The customfields and contactlist arrays become wrapper elements
' with one item element per entry, and every other property becomes a child element of its own
' wrapper type. The set_nulls, externalkey and ignoreduplicates flags start at their false member,
' which matches their DefaultValue, so they appear in the output only after a caller assigns
' another member. get_closedbooksdate declares no members and serializes as an empty root element.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API30
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class update_glaccount
    
    ''' <summary>
    ''' XmlSerializer reaches these values only through the public properties below and never
    ''' through the private fields, so field names never appear in the XML. The Serializable
    ''' attribute still makes them matter: formatter-based serialization records private field
    ''' names, so renaming a field would stop it matching data written under the old name.
    ''' </summary>
    Private titleField As title
    
    Private normalbalanceField As normalbalance
    
    Private accounttypeField As accounttype
    
    Private closingtypeField As closingtype
    
    Private closingaccountnoField As closingaccountno
    
    Private statusField As status
    
    Private requiredeptField As requiredept
    
    Private requirelocField As requireloc
    
    Private requireprojectField As requireproject
    
    Private requirecustomerField As requirecustomer
    
    Private requirevendorField As requirevendor
    
    Private requireitemField As requireitem
    
    Private requireemployeeField As requireemployee
    
    Private requireclassField As requireclass
    
    Private taxableField As taxable
    
    ''' <summary>
    ''' Stores the array reference passed to the setter without copying it. Entries a caller changes
    ''' after the assignment are therefore the ones that get serialized. A value of Nothing means no
    ''' customfields element is written at all.
    ''' </summary>
    Private customfieldsField() As customfield
    
    Private categoryField As category
    
    Private taxcodeField As taxcode
    
    Private mrccodeField As mrccode
    
    ''' <summary>
    ''' Unlike the wrapper-typed members above, the account number is a plain String that maps to an
    ''' attribute on the root element rather than to a child element. It is declared after the
    ''' element members, but XmlSerializer puts attributes on the opening tag wherever they are
    ''' declared.
    ''' </summary>
    Private glaccountnoField As String
    
    ''' <summary>
    ''' Initialized to the false member so that a new object already equals the DefaultValue
    ''' declared on set_nulls. XmlSerializer leaves out an attribute whose value equals its
    ''' DefaultValue, so a fresh object serializes without set_nulls. If this initializer and the
    ''' DefaultValue ever named different members, every new object would emit the attribute.
    ''' </summary>
    Private set_nullsField As update_glaccountSet_nulls = update_glaccountSet_nulls.false
    
    ''' <summary>
    ''' Same rule as set_nulls: this initializer and the DefaultValue on externalkey must name the
    ''' same member. When XML without an externalkey attribute is deserialized, the field keeps its
    ''' initializer value, because the constructor runs before the serializer assigns the attributes
    ''' it finds.
    ''' </summary>
    Private externalkeyField As update_glaccountExternalkey = update_glaccountExternalkey.false
    
    '''<remarks/>
    Public Property title() As title
        Get
            ' Like every accessor in this file, the getter returns the stored value untouched and
            ' the setter stores whatever it receives. No rule about which members must be present
            ' is enforced in this class, so callers decide which properties to fill.
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property normalbalance() As normalbalance
        Get
            Return Me.normalbalanceField
        End Get
        Set
            Me.normalbalanceField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property accounttype() As accounttype
        Get
            Return Me.accounttypeField
        End Get
        Set
            Me.accounttypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property closingtype() As closingtype
        Get
            Return Me.closingtypeField
        End Get
        Set
            Me.closingtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property closingaccountno() As closingaccountno
        Get
            Return Me.closingaccountnoField
        End Get
        Set
            Me.closingaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requiredept() As requiredept
        Get
            Return Me.requiredeptField
        End Get
        Set
            Me.requiredeptField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireloc() As requireloc
        Get
            Return Me.requirelocField
        End Get
        Set
            Me.requirelocField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireproject() As requireproject
        Get
            Return Me.requireprojectField
        End Get
        Set
            Me.requireprojectField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requirecustomer() As requirecustomer
        Get
            Return Me.requirecustomerField
        End Get
        Set
            Me.requirecustomerField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requirevendor() As requirevendor
        Get
            Return Me.requirevendorField
        End Get
        Set
            Me.requirevendorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireitem() As requireitem
        Get
            Return Me.requireitemField
        End Get
        Set
            Me.requireitemField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireemployee() As requireemployee
        Get
            Return Me.requireemployeeField
        End Get
        Set
            Me.requireemployeeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireclass() As requireclass
        Get
            Return Me.requireclassField
        End Get
        Set
            Me.requireclassField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxable() As taxable
        Get
            Return Me.taxableField
        End Get
        Set
            Me.taxableField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            ' Serialized as one customfields wrapper element with a customfield child for each
            ' array entry. For example, a two-entry array gives a wrapper with two customfield
            ' children, a zero-length array gives an empty customfields element, and Nothing gives
            ' no element. Because IsNullable is false, Nothing entries are not written as nil
            ' elements.
            Return Me.customfieldsField
        End Get
        Set
            ' When reading XML, XmlSerializer builds a new array from the customfield children it
            ' finds and passes it through this setter. Any array assigned earlier is replaced, not
            ' appended to.
            Me.customfieldsField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property category() As category
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxcode() As taxcode
        Get
            Return Me.taxcodeField
        End Get
        Set
            Me.taxcodeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property mrccode() As mrccode
        Get
            Return Me.mrccodeField
        End Get
        Set
            Me.mrccodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property glaccountno() As String
        Get
            ' Returned exactly as stored. When it is Nothing, no glaccountno attribute is written,
            ' and reading XML that lacks the attribute leaves it Nothing. With glaccountno set to
            ' 4000, the root element carries glaccountno with the text 4000.
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_glaccountSet_nulls.false)>  _
    Public Property set_nulls() As update_glaccountSet_nulls
        Get
            ' An enum value is written as its member name. The false member is skipped because of
            ' the DefaultValue, and any other member is written out, so whether set_nulls appears
            ' in the request depends only on this value.
            Return Me.set_nullsField
        End Get
        Set
            ' Accepts any value of the enum type, including an integer cast to it that matches no
            ' member. XmlSerializer cannot write such a value and throws while serializing, so
            ' assign only declared members.
            Me.set_nullsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_glaccountExternalkey.false)>  _
    Public Property externalkey() As update_glaccountExternalkey
        Get
            ' If the externalkey attribute text in incoming XML matches none of the enum's member
            ' names, XmlSerializer throws while deserializing. The accepted spellings are
            ' therefore fixed by those member names.
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class delete_glaccount
    
    ''' <summary>
    ''' delete_glaccount carries only attributes, so it serializes as a root element with no
    ''' children. With glaccountno set to 4000 and externalkey left at false, the output is one
    ''' empty delete_glaccount element whose only attribute is glaccountno with the text 4000.
    ''' </summary>
    Private glaccountnoField As String
    
    ''' <summary>
    ''' Starts at the false member, the same value named by the DefaultValue on externalkey. A
    ''' delete request built without touching this property therefore carries no externalkey
    ''' attribute.
    ''' </summary>
    Private externalkeyField As delete_glaccountExternalkey = delete_glaccountExternalkey.false
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property glaccountno() As String
        Get
            ' When glaccountno is Nothing, the delete_glaccount element is written with no
            ' attributes at all, because XmlSerializer skips attributes whose value is Nothing.
            ' The setter accepts Nothing like any other value.
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_glaccountExternalkey.false)>  _
    Public Property externalkey() As delete_glaccountExternalkey
        Get
            ' Whatever member is stored here is written as its name. The one exception is the
            ' false member, which equals the DefaultValue and produces no attribute.
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class create_statglaccount
    
    ''' <summary>
    ''' In create_statglaccount the account number is a child element of the glaccountno wrapper
    ''' type, and it is written first. In update_statglaccount and delete_statglaccount the same
    ''' value is a String attribute. Code that moves a value between these classes must convert
    ''' between the wrapper object and the plain string.
    ''' </summary>
    Private glaccountnoField As glaccountno
    
    Private titleField As title
    
    Private requiredeptField As requiredept
    
    Private requirelocField As requireloc
    
    Private requireprojectField As requireproject
    
    Private requirecustomerField As requirecustomer
    
    Private requirevendorField As requirevendor
    
    Private requireitemField As requireitem
    
    Private requireemployeeField As requireemployee
    
    Private requireclassField As requireclass
    
    Private customfieldsField() As customfield
    
    Private categoryField As category
    
    Private statusField As status
    
    ''' <summary>
    ''' ignoreduplicates is the only attribute on this class. Its initializer matches its
    ''' DefaultValue, so it reaches the XML only after a caller assigns a member other than false.
    ''' </summary>
    Private ignoreduplicatesField As create_statglaccountIgnoreduplicates = create_statglaccountIgnoreduplicates.false
    
    '''<remarks/>
    Public Property glaccountno() As glaccountno
        Get
            ' XmlSerializer writes child elements in the order the properties are declared. Moving
            ' this property, or inserting one ahead of it, changes the element sequence of the
            ' request.
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property title() As title
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requiredept() As requiredept
        Get
            Return Me.requiredeptField
        End Get
        Set
            Me.requiredeptField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireloc() As requireloc
        Get
            Return Me.requirelocField
        End Get
        Set
            Me.requirelocField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireproject() As requireproject
        Get
            Return Me.requireprojectField
        End Get
        Set
            Me.requireprojectField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requirecustomer() As requirecustomer
        Get
            Return Me.requirecustomerField
        End Get
        Set
            Me.requirecustomerField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requirevendor() As requirevendor
        Get
            Return Me.requirevendorField
        End Get
        Set
            Me.requirevendorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireitem() As requireitem
        Get
            Return Me.requireitemField
        End Get
        Set
            Me.requireitemField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireemployee() As requireemployee
        Get
            Return Me.requireemployeeField
        End Get
        Set
            Me.requireemployeeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireclass() As requireclass
        Get
            Return Me.requireclassField
        End Get
        Set
            Me.requireclassField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            ' The customfield item type is shared with the other classes here, so one array can be
            ' assigned to several request objects. Because only the reference is stored, those
            ' objects then share the same entries, and a change made through one shows up in all
            ' of them.
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property category() As category
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_statglaccountIgnoreduplicates.false)>  _
    Public Property ignoreduplicates() As create_statglaccountIgnoreduplicates
        Get
            ' Written as the enum member's name when it differs from false. Deserialized XML
            ' without the attribute leaves the initializer value in place.
            Return Me.ignoreduplicatesField
        End Get
        Set
            ' Assigning the false member again after another value has the same effect as never
            ' setting it: the attribute drops out of the next serialization.
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class update_statglaccount
    
    ''' <summary>
    ''' The element members match create_statglaccount in the same order, except that glaccountno
    ''' has moved out of the element list. Title, the require members, customfields, category and
    ''' status are therefore written in the same sequence by both classes.
    ''' </summary>
    Private titleField As title
    
    Private requiredeptField As requiredept
    
    Private requirelocField As requireloc
    
    Private requireprojectField As requireproject
    
    Private requirecustomerField As requirecustomer
    
    Private requirevendorField As requirevendor
    
    Private requireitemField As requireitem
    
    Private requireemployeeField As requireemployee
    
    Private requireclassField As requireclass
    
    Private customfieldsField() As customfield
    
    Private categoryField As category
    
    Private statusField As status
    
    ''' <summary>
    ''' Attribute form of the account number, read from and written to the root element's
    ''' glaccountno attribute. It is omitted when the value is Nothing.
    ''' </summary>
    Private glaccountnoField As String
    
    ''' <summary>
    ''' First of two flag attributes whose initializers must agree with their DefaultValue
    ''' attributes. With both left at false, the root element carries only glaccountno.
    ''' </summary>
    Private set_nullsField As update_statglaccountSet_nulls = update_statglaccountSet_nulls.false
    
    ''' <summary>
    ''' Example: with glaccountno set to 4000, set_nulls left at false and externalkey set to a
    ''' non-false member, the root element carries glaccountno and externalkey but not set_nulls.
    ''' </summary>
    Private externalkeyField As update_statglaccountExternalkey = update_statglaccountExternalkey.false
    
    '''<remarks/>
    Public Property title() As title
        Get
            Return Me.titleField
        End Get
        Set
            Me.titleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requiredept() As requiredept
        Get
            Return Me.requiredeptField
        End Get
        Set
            Me.requiredeptField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireloc() As requireloc
        Get
            Return Me.requirelocField
        End Get
        Set
            Me.requirelocField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireproject() As requireproject
        Get
            Return Me.requireprojectField
        End Get
        Set
            Me.requireprojectField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requirecustomer() As requirecustomer
        Get
            Return Me.requirecustomerField
        End Get
        Set
            Me.requirecustomerField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requirevendor() As requirevendor
        Get
            Return Me.requirevendorField
        End Get
        Set
            Me.requirevendorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireitem() As requireitem
        Get
            Return Me.requireitemField
        End Get
        Set
            Me.requireitemField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireemployee() As requireemployee
        Get
            Return Me.requireemployeeField
        End Get
        Set
            Me.requireemployeeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property requireclass() As requireclass
        Get
            Return Me.requireclassField
        End Get
        Set
            Me.requireclassField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property category() As category
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property glaccountno() As String
        Get
            ' The getter returns the String reference as stored, and nothing trims or normalizes
            ' it. Whatever text a caller assigns is what appears in the glaccountno attribute.
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_statglaccountSet_nulls.false)>  _
    Public Property set_nulls() As update_statglaccountSet_nulls
        Get
            ' Serialized only when it differs from the false member. Reading XML that contains
            ' set_nulls with a valid member name stores that member here through the setter.
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_statglaccountExternalkey.false)>  _
    Public Property externalkey() As update_statglaccountExternalkey
        Get
            ' Independent of set_nulls: either flag can be written while the other is omitted,
            ' since each is compared with its own DefaultValue.
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class delete_statglaccount
    
    ''' <summary>
    ''' delete_statglaccount has exactly the same shape as delete_glaccount. Only the root element
    ''' name, taken from the class name because XmlRoot gives no ElementName, distinguishes the two
    ''' requests.
    ''' </summary>
    Private glaccountnoField As String
    
    ''' <summary>
    ''' Initialized to false to match the DefaultValue on externalkey, so an unset flag produces no
    ''' attribute.
    ''' </summary>
    Private externalkeyField As delete_statglaccountExternalkey = delete_statglaccountExternalkey.false
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property glaccountno() As String
        Get
            ' Returned unchanged; Nothing leaves the root element without a glaccountno attribute.
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_statglaccountExternalkey.false)>  _
    Public Property externalkey() As delete_statglaccountExternalkey
        Get
            ' Changing this to a non-false member adds an externalkey attribute whose text is the
            ' member's name.
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class get_closedbooksdate
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class delete_gltransaction
    
    ''' <summary>
    ''' key is a String attribute that the class never interprets or parses. A key of 123 is written
    ''' as the attribute text 123, with no numeric conversion, and is read back as that same string.
    ''' </summary>
    Private keyField As String
    
    ''' <summary>
    ''' Uses the same false-by-default pattern as the other flag attributes. The initializer and the
    ''' DefaultValue below must keep naming the same member.
    ''' </summary>
    Private externalkeyField As delete_gltransactionExternalkey = delete_gltransactionExternalkey.false
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property key() As String
        Get
            ' Returns the key text exactly as assigned. Nothing means no key attribute is written.
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_gltransactionExternalkey.false)>  _
    Public Property externalkey() As delete_gltransactionExternalkey
        Get
            ' Apart from the class name on the root element, this property and key make up the
            ' whole serialized request.
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class delete_recurringgltransaction
    
    ''' <summary>
    ''' Same two-attribute shape as delete_gltransaction. The root element name
    ''' delete_recurringgltransaction comes from the class name.
    ''' </summary>
    Private keyField As String
    
    ''' <summary>
    ''' Starts equal to its DefaultValue, so the attribute stays out of the XML until a non-false
    ''' member is assigned.
    ''' </summary>
    Private externalkeyField As delete_recurringgltransactionExternalkey = delete_recurringgltransactionExternalkey.false
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property key() As String
        Get
            ' The key is carried as text only, and the class adds no formatting of its own.
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_recurringgltransactionExternalkey.false)>  _
    Public Property externalkey() As delete_recurringgltransactionExternalkey
        Get
            ' Deserializing an externalkey value that names no member of this enum throws.
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class delete_recurringstatgltrans
    
    ''' <summary>
    ''' Same key and externalkey shape as the other delete classes. Its root element is named
    ''' delete_recurringstatgltrans, exactly as the class is spelled.
    ''' </summary>
    Private keyField As String
    
    ''' <summary>
    ''' Initialized to the false member, so a new object serializes with only the key attribute, or
    ''' with none if key is Nothing.
    ''' </summary>
    Private externalkeyField As delete_recurringstatgltransExternalkey = delete_recurringstatgltransExternalkey.false
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property key() As String
        Get
            ' Nothing omits the key attribute, which leaves an empty delete_recurringstatgltrans
            ' element.
            Return Me.keyField
        End Get
        Set
            Me.keyField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_recurringstatgltransExternalkey.false)>  _
    Public Property externalkey() As delete_recurringstatgltransExternalkey
        Get
            ' Read and written as the member name. The false member is never written because it
            ' equals the DefaultValue.
            Return Me.externalkeyField
        End Get
        Set
            ' Stores any enum value without checking it. A value outside the declared members
            ' makes serialization throw.
            Me.externalkeyField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class create_vendor
    
    ''' <summary>
    ''' In create_vendor, vendorid is the first child element and has its own wrapper type. In
    ''' update_vendor it is a String attribute, so the two classes cannot take the same value
    ''' without conversion.
    ''' </summary>
    Private vendoridField As vendorid
    
    Private nameField As name
    
    Private parentidField As parentid
    
    Private termnameField As termname
    
    ''' <summary>
    ''' The vendor's glaccountno is an element of the glaccountno wrapper type, the same form
    ''' create_statglaccount uses. It differs from the String attribute used by the glaccount update
    ''' and delete classes.
    ''' </summary>
    Private glaccountnoField As glaccountno
    
    Private accountlabelField As accountlabel
    
    Private vendtypeField As vendtype
    
    Private taxidField As taxid
    
    Private creditlimitField As creditlimit
    
    Private billingtypeField As billingtype
    
    Private vendoraccountnoField As vendoraccountno
    
    Private commentsField As comments
    
    Private statusField As status
    
    Private currencyField As currency
    
    ''' <summary>
    ''' onetime and the externalid field below exist only on create_vendor and have no counterpart
    ''' on update_vendor. Copying a create object into an update object drops them.
    ''' </summary>
    Private onetimeField As onetime
    
    Private externalidField As externalid
    
    Private primaryField As primary
    
    Private returntoField As returnto
    
    Private paytoField As payto
    
    Private contactinfoField As contactinfo
    
    ''' <summary>
    ''' Array of contactitem entries, stored by reference like customfields. It is written as a
    ''' contactlist wrapper element holding one contactitem element per entry.
    ''' </summary>
    Private contactlistField() As contactitem
    
    Private name1099Field As name1099
    
    ''' <summary>
    ''' Sits between name1099 and achenabled in declaration order. That position is where the
    ''' customfields element appears among the vendor's children.
    ''' </summary>
    Private customfieldsField() As customfield
    
    Private achenabledField As achenabled
    
    Private wireenabledField As wireenabled
    
    Private checkenabledField As checkenabled
    
    Private achbankroutingnumberField As achbankroutingnumber
    
    Private achaccountnumberField As achaccountnumber
    
    Private achaccounttypeField As achaccounttype
    
    Private achremittancetypeField As achremittancetype
    
    Private wirebanknameField As wirebankname
    
    Private wirebankroutingnumberField As wirebankroutingnumber
    
    Private wireaccountnumberField As wireaccountnumber
    
    Private wireaccounttypeField As wireaccounttype
    
    Private pmplusremittancetypeField As pmplusremittancetype
    
    Private pmplusemailField As pmplusemail
    
    Private pmplusfaxField As pmplusfax
    
    Private displaytermdiscountField As displaytermdiscount
    
    Private visibilityField As visibility
    
    ''' <summary>
    ''' The only attribute on create_vendor. Every other member of this class is written as a child
    ''' element.
    ''' </summary>
    Private ignoreduplicatesField As create_vendorIgnoreduplicates = create_vendorIgnoreduplicates.false
    
    '''<remarks/>
    Public Property vendorid() As vendorid
        Get
            ' Getter and setter only move the wrapper object in and out. The vendor identifier's
            ' content is whatever that object holds.
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property name() As name
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property parentid() As parentid
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property termname() As termname
        Get
            Return Me.termnameField
        End Get
        Set
            Me.termnameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property glaccountno() As glaccountno
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property accountlabel() As accountlabel
        Get
            Return Me.accountlabelField
        End Get
        Set
            Me.accountlabelField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property vendtype() As vendtype
        Get
            Return Me.vendtypeField
        End Get
        Set
            Me.vendtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxid() As taxid
        Get
            Return Me.taxidField
        End Get
        Set
            Me.taxidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property creditlimit() As creditlimit
        Get
            Return Me.creditlimitField
        End Get
        Set
            Me.creditlimitField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property billingtype() As billingtype
        Get
            Return Me.billingtypeField
        End Get
        Set
            Me.billingtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property vendoraccountno() As vendoraccountno
        Get
            Return Me.vendoraccountnoField
        End Get
        Set
            Me.vendoraccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property comments() As comments
        Get
            Return Me.commentsField
        End Get
        Set
            Me.commentsField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property currency() As currency
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property onetime() As onetime
        Get
            Return Me.onetimeField
        End Get
        Set
            Me.onetimeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property externalid() As externalid
        Get
            Return Me.externalidField
        End Get
        Set
            Me.externalidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property primary() As primary
        Get
            Return Me.primaryField
        End Get
        Set
            Me.primaryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property returnto() As returnto
        Get
            Return Me.returntoField
        End Get
        Set
            Me.returntoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property payto() As payto
        Get
            Return Me.paytoField
        End Get
        Set
            Me.paytoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property contactinfo() As contactinfo
        Get
            Return Me.contactinfoField
        End Get
        Set
            Me.contactinfoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>  _
    Public Property contactlist() As contactitem()
        Get
            ' For example, a three-entry contactlist gives one contactlist element with three
            ' contactitem children. A zero-length array gives an empty contactlist element, and
            ' Nothing gives none.
            Return Me.contactlistField
        End Get
        Set
            ' Incoming XML replaces this array through the setter with a newly built one. Any
            ' array assigned earlier is discarded, not merged.
            Me.contactlistField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property name1099() As name1099
        Get
            Return Me.name1099Field
        End Get
        Set
            Me.name1099Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            ' Same wrapper-plus-items layout as contactlist, using customfield as the item element
            ' name.
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achenabled() As achenabled
        Get
            Return Me.achenabledField
        End Get
        Set
            Me.achenabledField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wireenabled() As wireenabled
        Get
            Return Me.wireenabledField
        End Get
        Set
            Me.wireenabledField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property checkenabled() As checkenabled
        Get
            Return Me.checkenabledField
        End Get
        Set
            Me.checkenabledField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achbankroutingnumber() As achbankroutingnumber
        Get
            Return Me.achbankroutingnumberField
        End Get
        Set
            Me.achbankroutingnumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achaccountnumber() As achaccountnumber
        Get
            Return Me.achaccountnumberField
        End Get
        Set
            Me.achaccountnumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achaccounttype() As achaccounttype
        Get
            Return Me.achaccounttypeField
        End Get
        Set
            Me.achaccounttypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achremittancetype() As achremittancetype
        Get
            Return Me.achremittancetypeField
        End Get
        Set
            Me.achremittancetypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wirebankname() As wirebankname
        Get
            Return Me.wirebanknameField
        End Get
        Set
            Me.wirebanknameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wirebankroutingnumber() As wirebankroutingnumber
        Get
            Return Me.wirebankroutingnumberField
        End Get
        Set
            Me.wirebankroutingnumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wireaccountnumber() As wireaccountnumber
        Get
            Return Me.wireaccountnumberField
        End Get
        Set
            Me.wireaccountnumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wireaccounttype() As wireaccounttype
        Get
            Return Me.wireaccounttypeField
        End Get
        Set
            Me.wireaccounttypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property pmplusremittancetype() As pmplusremittancetype
        Get
            Return Me.pmplusremittancetypeField
        End Get
        Set
            Me.pmplusremittancetypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property pmplusemail() As pmplusemail
        Get
            Return Me.pmplusemailField
        End Get
        Set
            Me.pmplusemailField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property pmplusfax() As pmplusfax
        Get
            Return Me.pmplusfaxField
        End Get
        Set
            Me.pmplusfaxField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property displaytermdiscount() As displaytermdiscount
        Get
            Return Me.displaytermdiscountField
        End Get
        Set
            Me.displaytermdiscountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property visibility() As visibility
        Get
            Return Me.visibilityField
        End Get
        Set
            Me.visibilityField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_vendorIgnoreduplicates.false)>  _
    Public Property ignoreduplicates() As create_vendorIgnoreduplicates
        Get
            ' Written as its member name only when it is not false. Incoming XML without the
            ' attribute leaves the initializer's false member in place.
            Return Me.ignoreduplicatesField
        End Get
        Set
            Me.ignoreduplicatesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class update_vendor
    
    ''' <summary>
    ''' The element list follows create_vendor's order, with vendorid, onetime and externalid
    ''' removed and form1099type and form1099box inserted right after name1099.
    ''' </summary>
    Private nameField As name
    
    Private parentidField As parentid
    
    Private termnameField As termname
    
    Private glaccountnoField As glaccountno
    
    Private accountlabelField As accountlabel
    
    Private vendtypeField As vendtype
    
    Private taxidField As taxid
    
    Private creditlimitField As creditlimit
    
    Private billingtypeField As billingtype
    
    Private vendoraccountnoField As vendoraccountno
    
    Private commentsField As comments
    
    Private statusField As status
    
    Private currencyField As currency
    
    Private primaryField As primary
    
    Private returntoField As returnto
    
    Private paytoField As payto
    
    Private contactinfoField As contactinfo
    
    Private contactlistField() As contactitem
    
    Private name1099Field As name1099
    
    ''' <summary>
    ''' form1099type and form1099box have no counterpart on create_vendor, so values for them can
    ''' only be sent through this class.
    ''' </summary>
    Private form1099typeField As form1099type
    
    ''' <summary>
    ''' Declared after form1099type and before customfields, so its element is written in that
    ''' position when set.
    ''' </summary>
    Private form1099boxField As form1099box
    
    Private customfieldsField() As customfield
    
    Private achenabledField As achenabled
    
    Private wireenabledField As wireenabled
    
    Private checkenabledField As checkenabled
    
    Private achbankroutingnumberField As achbankroutingnumber
    
    Private achaccountnumberField As achaccountnumber
    
    Private achaccounttypeField As achaccounttype
    
    Private achremittancetypeField As achremittancetype
    
    Private wirebanknameField As wirebankname
    
    Private wirebankroutingnumberField As wirebankroutingnumber
    
    Private wireaccountnumberField As wireaccountnumber
    
    Private wireaccounttypeField As wireaccounttype
    
    Private pmplusremittancetypeField As pmplusremittancetype
    
    Private pmplusemailField As pmplusemail
    
    Private pmplusfaxField As pmplusfax
    
    Private displaytermdiscountField As displaytermdiscount
    
    Private visibilityField As visibility
    
    ''' <summary>
    ''' The vendor identifier is a plain String attribute here rather than a child element. When it
    ''' is Nothing, the root element has no vendorid attribute.
    ''' </summary>
    Private vendoridField As String
    
    ''' <summary>
    ''' Starts at the false member to match the DefaultValue on set_nulls, so an update that never
    ''' sets it carries no set_nulls attribute.
    ''' </summary>
    Private set_nullsField As update_vendorSet_nulls = update_vendorSet_nulls.false
    
    ''' <summary>
    ''' Same rule as set_nulls: the initializer and the DefaultValue must name the same member, or
    ''' every new object would write externalkey.
    ''' </summary>
    Private externalkeyField As update_vendorExternalkey = update_vendorExternalkey.false
    
    '''<remarks/>
    Public Property name() As name
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property parentid() As parentid
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property termname() As termname
        Get
            Return Me.termnameField
        End Get
        Set
            Me.termnameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property glaccountno() As glaccountno
        Get
            Return Me.glaccountnoField
        End Get
        Set
            Me.glaccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property accountlabel() As accountlabel
        Get
            Return Me.accountlabelField
        End Get
        Set
            Me.accountlabelField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property vendtype() As vendtype
        Get
            Return Me.vendtypeField
        End Get
        Set
            Me.vendtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property taxid() As taxid
        Get
            Return Me.taxidField
        End Get
        Set
            Me.taxidField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property creditlimit() As creditlimit
        Get
            Return Me.creditlimitField
        End Get
        Set
            Me.creditlimitField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property billingtype() As billingtype
        Get
            Return Me.billingtypeField
        End Get
        Set
            Me.billingtypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property vendoraccountno() As vendoraccountno
        Get
            Return Me.vendoraccountnoField
        End Get
        Set
            Me.vendoraccountnoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property comments() As comments
        Get
            Return Me.commentsField
        End Get
        Set
            Me.commentsField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property status() As status
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property currency() As currency
        Get
            Return Me.currencyField
        End Get
        Set
            Me.currencyField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property primary() As primary
        Get
            Return Me.primaryField
        End Get
        Set
            Me.primaryField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property returnto() As returnto
        Get
            Return Me.returntoField
        End Get
        Set
            Me.returntoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property payto() As payto
        Get
            Return Me.paytoField
        End Get
        Set
            Me.paytoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property contactinfo() As contactinfo
        Get
            Return Me.contactinfoField
        End Get
        Set
            Me.contactinfoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>  _
    Public Property contactlist() As contactitem()
        Get
            ' Returns the stored array itself, so a caller that modifies the returned entries is
            ' changing what this object will serialize.
            Return Me.contactlistField
        End Get
        Set
            Me.contactlistField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property name1099() As name1099
        Get
            Return Me.name1099Field
        End Get
        Set
            Me.name1099Field = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property form1099type() As form1099type
        Get
            ' Like every other wrapper-typed member, it is passed through as given, with no check
            ' against the other 1099 members.
            Return Me.form1099typeField
        End Get
        Set
            Me.form1099typeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property form1099box() As form1099box
        Get
            Return Me.form1099boxField
        End Get
        Set
            Me.form1099boxField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achenabled() As achenabled
        Get
            Return Me.achenabledField
        End Get
        Set
            Me.achenabledField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wireenabled() As wireenabled
        Get
            Return Me.wireenabledField
        End Get
        Set
            Me.wireenabledField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property checkenabled() As checkenabled
        Get
            Return Me.checkenabledField
        End Get
        Set
            Me.checkenabledField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achbankroutingnumber() As achbankroutingnumber
        Get
            Return Me.achbankroutingnumberField
        End Get
        Set
            Me.achbankroutingnumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achaccountnumber() As achaccountnumber
        Get
            Return Me.achaccountnumberField
        End Get
        Set
            Me.achaccountnumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achaccounttype() As achaccounttype
        Get
            Return Me.achaccounttypeField
        End Get
        Set
            Me.achaccounttypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property achremittancetype() As achremittancetype
        Get
            Return Me.achremittancetypeField
        End Get
        Set
            Me.achremittancetypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wirebankname() As wirebankname
        Get
            Return Me.wirebanknameField
        End Get
        Set
            Me.wirebanknameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wirebankroutingnumber() As wirebankroutingnumber
        Get
            Return Me.wirebankroutingnumberField
        End Get
        Set
            Me.wirebankroutingnumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wireaccountnumber() As wireaccountnumber
        Get
            Return Me.wireaccountnumberField
        End Get
        Set
            Me.wireaccountnumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wireaccounttype() As wireaccounttype
        Get
            Return Me.wireaccounttypeField
        End Get
        Set
            Me.wireaccounttypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property pmplusremittancetype() As pmplusremittancetype
        Get
            Return Me.pmplusremittancetypeField
        End Get
        Set
            Me.pmplusremittancetypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property pmplusemail() As pmplusemail
        Get
            Return Me.pmplusemailField
        End Get
        Set
            Me.pmplusemailField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property pmplusfax() As pmplusfax
        Get
            Return Me.pmplusfaxField
        End Get
        Set
            Me.pmplusfaxField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property displaytermdiscount() As displaytermdiscount
        Get
            Return Me.displaytermdiscountField
        End Get
        Set
            Me.displaytermdiscountField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property visibility() As visibility
        Get
            Return Me.visibilityField
        End Get
        Set
            Me.visibilityField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property vendorid() As String
        Get
            ' With vendorid set to V100 and both flags at false, the update_vendor root element
            ' carries a single vendorid attribute with the text V100 ahead of its child elements.
            Return Me.vendoridField
        End Get
        Set
            Me.vendoridField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_vendorSet_nulls.false)>  _
    Public Property set_nulls() As update_vendorSet_nulls
        Get
            ' Written as the member name whenever it differs from false. Reading an unknown member
            ' name from XML throws during deserialization.
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_vendorExternalkey.false)>  _
    Public Property externalkey() As update_vendorExternalkey
        Get
            ' Independent of set_nulls: each flag is written or omitted according to its own
            ' comparison with the false member.
            Return Me.externalkeyField
        End Get
        Set
            ' Accepts any value of the enum type. A value that matches no declared member cannot
            ' be serialized and makes XmlSerializer throw.
            Me.externalkeyField = value
        End Set
    End Property
End Class

End Namespace
