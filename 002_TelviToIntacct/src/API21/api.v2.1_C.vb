' Describes XML elements named after operations such as update_location, delete_territory or
' describe, one class per element, for XmlSerializer to write as a root element in the api.v2.1
' namespace. A caller fills in properties and serializes an instance. Properties without
' XmlAttribute become child elements in the order they are declared, properties marked
' XmlAttribute become attributes on the root, and a property left as Nothing is left out. Each
' update and delete class identifies its target with an attribute (locationid, territoryid or
' recordno) and pairs it with an externalkey flag, which is left out while it holds its [false]
' default. No setter checks or converts its value: each property stores and returns exactly what
' it was given.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace API21
''' <summary>
''' Serialized as a root element named update_location in the api.v2.1 namespace. AnonymousType
''' means the schema type has no name of its own. IsNullable false means XmlSerializer does not mark
''' a Nothing root with xsi:nil. Child elements follow the declaration order of the properties
''' below, so reordering them reorders the XML.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_location

    Private nameField As String

    Private parentidField As String

    Private supervisoridField As String

    ''' <summary>
    ''' A startdate object whose shape is not a string. While it is Nothing, no startdate element is
    ''' written, so a caller can leave the date out of an update entirely rather than sending an
    ''' empty value.
    ''' </summary>
    Private startdateField As startdate

    Private enddateField As enddate

    ''' <summary>
    ''' A free-form string. Whatever text is assigned is written unchanged as the status element, so
    ''' this class does not limit which status values are sent.
    ''' </summary>
    Private statusField As String

    Private primaryField As primary

    Private shiptoField As shipto

    ''' <summary>
    ''' Held as a reference to the caller's array. The setter assigns the reference without copying,
    ''' so changes made to the array's elements after assignment still appear when the object is
    ''' serialized.
    ''' </summary>
    Private customfieldsField() As customfield

    Private custtitleField As String

    Private locationidField As String

    ''' <summary>
    ''' Starts on the same [false] member named by DefaultValue on set_nulls. Because the two match,
    ''' a freshly built object writes no set_nulls attribute; assigning any other member makes it
    ''' appear on the root.
    ''' </summary>
    Private set_nullsField As update_locationSet_nulls = update_locationSet_nulls.[false]

    ''' <summary>
    ''' Like set_nullsField, this starts at the DefaultValue member, so externalkey is left out
    ''' unless a caller changes it. If the field initializer and the DefaultValue attribute ever
    ''' disagree, an untouched object would start writing the attribute.
    ''' </summary>
    Private externalkeyField As update_locationExternalkey = update_locationExternalkey.[false]

    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property

    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
        End Set
    End Property

    Public Property supervisorid() As String
        Get
            Return Me.supervisoridField
        End Get
        Set
            Me.supervisoridField = value
        End Set
    End Property

    Public Property startdate() As startdate
        Get
            Return Me.startdateField
        End Get
        Set
            Me.startdateField = value
        End Set
    End Property

    Public Property enddate() As enddate
        Get
            Return Me.enddateField
        End Get
        Set
            Me.enddateField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property

    Public Property primary() As primary
        Get
            Return Me.primaryField
        End Get
        Set
            Me.primaryField = value
        End Set
    End Property

    Public Property shipto() As shipto
        Get
            Return Me.shiptoField
        End Get
        Set
            Me.shiptoField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as a customfields wrapper with one customfield child per array entry. For example,
    ''' two entries give
    ''' &lt;customfields&gt;&lt;customfield&gt;…&lt;/customfield&gt;&lt;customfield&gt;…&lt;/customfield&gt;&lt;/customfields&gt;.
    ''' A Nothing array writes no wrapper, while an empty array writes an empty
    ''' &lt;customfields/&gt;. IsNullable false stops Nothing entries from being written as nil
    ''' items.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property

    Public Property custtitle() As String
        Get
            Return Me.custtitleField
        End Get
        Set
            Me.custtitleField = value
        End Set
    End Property

    ''' <summary>
    ''' An attribute on the update_location root, not a child element, even though it is declared
    ''' after the element properties. Attributes are placed on the start tag whatever their position
    ''' in the class. Nothing leaves the attribute out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue tells XmlSerializer to skip the attribute while it equals [false]. With
    ''' locationid "L1", name "X" and everything else untouched, the output is &lt;update_location
    ''' locationid="L1"&gt;&lt;name&gt;X&lt;/name&gt;&lt;/update_location&gt;, with no set_nulls or
    ''' externalkey attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_locationSet_nulls.[false])>  _
    Public Property set_nulls() As update_locationSet_nulls
        Get
            Return Me.set_nullsField
        End Get
        Set
            Me.set_nullsField = value
        End Set
    End Property

    ''' <summary>
    ''' Carries the same DefaultValue rule as set_nulls. Only a member other than [false] puts an
    ''' externalkey attribute on the root.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_locationExternalkey.[false])>  _
    Public Property externalkey() As update_locationExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Has no child elements, only two root attributes. With locationid "L1" and externalkey untouched,
''' it serializes to an empty delete_location element whose single attribute is locationid="L1".
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_location

    Private locationidField As String

    ''' <summary>
    ''' Initialized to match the DefaultValue on externalkey below, so a new instance writes no
    ''' externalkey attribute.
    ''' </summary>
    Private externalkeyField As delete_locationExternalkey = delete_locationExternalkey.[false]

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property locationid() As String
        Get
            Return Me.locationidField
        End Get
        Set
            Me.locationidField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_locationExternalkey.[false])>  _
    Public Property externalkey() As delete_locationExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Holds one optional child element. When companytype is Nothing, the result is an empty
''' get_myclients root, and the element name alone makes up the XML.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class get_myclients

    Private companytypeField As String

    Public Property companytype() As String
        Get
            Return Me.companytypeField
        End Get
        Set
            Me.companytypeField = value
        End Set
    End Property

End Class

''' <summary>
''' Has no properties, so an instance always serializes to an empty get_applications element
''' carrying only the namespace declaration.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class get_applications
End Class

''' <summary>
''' Holds one optional attribute and no children. Setting application to "A" gives
''' &lt;get_companyprefs application="A"/&gt;, and leaving it Nothing gives a bare element.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class get_companyprefs

    Private applicationField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property application() As String
        Get
            Return Me.applicationField
        End Get
        Set
            Me.applicationField = value
        End Set
    End Property

End Class

''' <summary>
''' Combines a wrapped list of companypref children with an application attribute. The attribute
''' lands on the set_companyprefs start tag even though its field and property are declared after
''' the list.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class set_companyprefs

    ''' <summary>
    ''' While this is Nothing, no companyprefs wrapper is written. An empty array still writes an
    ''' empty wrapper element, so the two cases produce different XML.
    ''' </summary>
    Private companyprefsField() As companypref

    Private applicationField As String

    ''' <summary>
    ''' Each array entry becomes one companypref child inside a companyprefs wrapper. IsNullable
    ''' false stops Nothing entries from being written as nil items.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("companypref", IsNullable:=false)>  _
    Public Property companyprefs() As companypref()
        Get
            Return Me.companyprefsField
        End Get
        Set
            Me.companyprefsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property application() As String
        Get
            Return Me.applicationField
        End Get
        Set
            Me.applicationField = value
        End Set
    End Property

End Class

''' <summary>
''' Unlike update_territory and delete_territory, territoryid here is a child element rather than an
''' attribute, and it comes first because it is declared first. The only attribute on this root is
''' ignoreduplicates.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_territory

    Private territoryidField As String

    Private nameField As String

    Private parentidField As String

    Private manageridField As String

    Private statusField As String

    ''' <summary>
    ''' A plain string written as an externalid element when set. Nothing in this class ties it to
    ''' the externalkey flag that the update and delete territory classes carry.
    ''' </summary>
    Private externalidField As String

    Private customfieldsField() As customfield

    ''' <summary>
    ''' Starts at the DefaultValue member [false], so the ignoreduplicates attribute is left out
    ''' unless a caller picks another member.
    ''' </summary>
    Private ignoreduplicatesField As create_territoryIgnoreduplicates = create_territoryIgnoreduplicates.[false]

    Public Property territoryid() As String
        Get
            Return Me.territoryidField
        End Get
        Set
            Me.territoryidField = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property

    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
        End Set
    End Property

    Public Property managerid() As String
        Get
            Return Me.manageridField
        End Get
        Set
            Me.manageridField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property

    Public Property externalid() As String
        Get
            Return Me.externalidField
        End Get
        Set
            Me.externalidField = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same wrapper-and-item shape as the customfields list on update_location: Nothing
    ''' writes nothing, and an empty array writes an empty &lt;customfields/&gt;.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an attribute on create_territory only when its value differs from [false],
    ''' because DefaultValue suppresses the default.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(create_territoryIgnoreduplicates.[false])>  _
    Public Property ignoreduplicates() As create_territoryIgnoreduplicates
        Get
            Return Me.ignoreduplicatesField
        End Get
        Set
            Me.ignoreduplicatesField = value
        End Set
    End Property

End Class

''' <summary>
''' Identifies the territory purely through attributes. With territoryid "T9" and externalkey
''' untouched, the output is an empty delete_territory element with territoryid="T9".
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_territory

    Private territoryidField As String

    ''' <summary>
    ''' Matches the DefaultValue on externalkey, so an untouched instance writes only territoryid.
    ''' </summary>
    Private externalkeyField As delete_territoryExternalkey = delete_territoryExternalkey.[false]

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property territoryid() As String
        Get
            Return Me.territoryidField
        End Get
        Set
            Me.territoryidField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_territoryExternalkey.[false])>  _
    Public Property externalkey() As delete_territoryExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Every element property is optional in the output. A property left Nothing is not written, so the
''' XML carries only the fields the caller assigned, and the target is named by the territoryid
''' attribute.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_territory

    Private nameField As String

    Private parentidField As String

    Private manageridField As String

    Private statusField As String

    Private customfieldsField() As customfield

    ''' <summary>
    ''' Declared after the element fields but serialized as an attribute on the update_territory
    ''' start tag, so its position here does not affect element order.
    ''' </summary>
    Private territoryidField As String

    ''' <summary>
    ''' Initialized to the member that DefaultValue names on externalkey, which keeps the attribute
    ''' out of the XML until it is changed.
    ''' </summary>
    Private externalkeyField As update_territoryExternalkey = update_territoryExternalkey.[false]

    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property

    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
        End Set
    End Property

    Public Property managerid() As String
        Get
            Return Me.manageridField
        End Get
        Set
            Me.manageridField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as a customfields wrapper holding customfield items. Unlike the other properties,
    ''' assigning an empty array here still produces an element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property territoryid() As String
        Get
            Return Me.territoryidField
        End Get
        Set
            Me.territoryidField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_territoryExternalkey.[false])>  _
    Public Property externalkey() As update_territoryExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Holds seven string children and no attributes, written in declaration order starting with
''' customerid. No externalkey flag exists here, unlike the update and delete ACH classes.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_customerachinfo

    Private customeridField As String

    Private banknameField As String

    Private bankadd1Field As String

    Private bankadd2Field As String

    ''' <summary>
    ''' A string, so any text, including leading zeros, passes through unchanged. It is written as
    ''' the aba element only when it is not Nothing.
    ''' </summary>
    Private abaField As String

    ''' <summary>
    ''' Stored and written exactly as given. Because the type is String, "000123" stays "000123"
    ''' rather than losing its leading zeros, as it would if the value were numeric.
    ''' </summary>
    Private accountnumberField As String

    ''' <summary>
    ''' A free-form string. This class does not limit which account type values are sent.
    ''' </summary>
    Private bankaccounttypeField As String

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property

    Public Property bankname() As String
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property

    Public Property bankadd1() As String
        Get
            Return Me.bankadd1Field
        End Get
        Set
            Me.bankadd1Field = value
        End Set
    End Property

    Public Property bankadd2() As String
        Get
            Return Me.bankadd2Field
        End Get
        Set
            Me.bankadd2Field = value
        End Set
    End Property

    Public Property aba() As String
        Get
            Return Me.abaField
        End Get
        Set
            Me.abaField = value
        End Set
    End Property

    Public Property accountnumber() As String
        Get
            Return Me.accountnumberField
        End Get
        Set
            Me.accountnumberField = value
        End Set
    End Property

    Public Property bankaccounttype() As String
        Get
            Return Me.bankaccounttypeField
        End Get
        Set
            Me.bankaccounttypeField = value
        End Set
    End Property

End Class

''' <summary>
''' Has no customerid. The record is chosen by the recordno attribute, and externalkey controls the
''' attribute that comes with it. The six bank fields that follow are written only when assigned.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_customerachinfo

    Private banknameField As String

    Private bankadd1Field As String

    Private bankadd2Field As String

    Private abaField As String

    Private accountnumberField As String

    Private bankaccounttypeField As String

    ''' <summary>
    ''' Declared as a field after the bank fields but written as an attribute, so it never appears
    ''' among the child elements.
    ''' </summary>
    Private recordnoField As String

    ''' <summary>
    ''' Starts at the DefaultValue member, so the externalkey attribute is left out of
    ''' update_customerachinfo unless it is changed.
    ''' </summary>
    Private externalkeyField As update_customerachinfoExternalkey = update_customerachinfoExternalkey.[false]

    Public Property bankname() As String
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property

    Public Property bankadd1() As String
        Get
            Return Me.bankadd1Field
        End Get
        Set
            Me.bankadd1Field = value
        End Set
    End Property

    Public Property bankadd2() As String
        Get
            Return Me.bankadd2Field
        End Get
        Set
            Me.bankadd2Field = value
        End Set
    End Property

    Public Property aba() As String
        Get
            Return Me.abaField
        End Get
        Set
            Me.abaField = value
        End Set
    End Property

    Public Property accountnumber() As String
        Get
            Return Me.accountnumberField
        End Get
        Set
            Me.accountnumberField = value
        End Set
    End Property

    Public Property bankaccounttype() As String
        Get
            Return Me.bankaccounttypeField
        End Get
        Set
            Me.bankaccounttypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_customerachinfoExternalkey.[false])>  _
    Public Property externalkey() As update_customerachinfoExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Has attributes only. With recordno "5", the output is an empty delete_customerachinfo element
''' with recordno="5", and externalkey is written only when it differs from [false].
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_customerachinfo

    Private recordnoField As String

    ''' <summary>
    ''' Kept equal to the DefaultValue on externalkey, so untouched instances write just recordno.
    ''' </summary>
    Private externalkeyField As delete_customerachinfoExternalkey = delete_customerachinfoExternalkey.[false]

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_customerachinfoExternalkey.[false])>  _
    Public Property externalkey() As delete_customerachinfoExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' All card fields are strings, and mailaddress is a nested object. Elements are written in
''' declaration order, from customerid through usebilltoaddr, skipping any that are Nothing.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_customerchargecard

    Private customeridField As String

    Private cardnumField As String

    Private cardtypeField As String

    ''' <summary>
    ''' A string with no range check. Assigning "7" writes &lt;exp_month&gt;7&lt;/exp_month&gt;
    ''' exactly, with no padding to two digits and no check that the value is a month.
    ''' </summary>
    Private exp_monthField As String

    Private exp_yearField As String

    Private descriptionField As String

    Private statusField As String

    ''' <summary>
    ''' A nested mailaddress object. When it is Nothing, no mailaddress element is written, and
    ''' whatever usebilltoaddr holds is still written on its own.
    ''' </summary>
    Private mailaddressField As mailaddress

    ''' <summary>
    ''' A string rather than a Boolean, so whatever text is assigned, such as "true" or "1", appears
    ''' unchanged in the defaultcard element.
    ''' </summary>
    Private defaultcardField As String

    Private usebilltoaddrField As String

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property

    Public Property cardnum() As String
        Get
            Return Me.cardnumField
        End Get
        Set
            Me.cardnumField = value
        End Set
    End Property

    Public Property cardtype() As String
        Get
            Return Me.cardtypeField
        End Get
        Set
            Me.cardtypeField = value
        End Set
    End Property

    Public Property exp_month() As String
        Get
            Return Me.exp_monthField
        End Get
        Set
            Me.exp_monthField = value
        End Set
    End Property

    Public Property exp_year() As String
        Get
            Return Me.exp_yearField
        End Get
        Set
            Me.exp_yearField = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property

    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
        End Set
    End Property

    Public Property defaultcard() As String
        Get
            Return Me.defaultcardField
        End Get
        Set
            Me.defaultcardField = value
        End Set
    End Property

    Public Property usebilltoaddr() As String
        Get
            Return Me.usebilltoaddrField
        End Get
        Set
            Me.usebilltoaddrField = value
        End Set
    End Property

End Class

''' <summary>
''' Has no customerid, cardnum or cardtype, so this class cannot send those fields. The card is
''' chosen by the recordno attribute, and only the expiry, description, status, address and flag
''' fields that were assigned are written.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_customerchargecard

    Private exp_monthField As String

    Private exp_yearField As String

    Private descriptionField As String

    Private statusField As String

    Private mailaddressField As mailaddress

    Private defaultcardField As String

    Private usebilltoaddrField As String

    ''' <summary>
    ''' An attribute on the update_customerchargecard root, placed on the start tag despite being
    ''' declared after the element fields.
    ''' </summary>
    Private recordnoField As String

    ''' <summary>
    ''' Starts at the DefaultValue member, so externalkey is omitted until a caller changes it.
    ''' </summary>
    Private externalkeyField As update_customerchargecardExternalkey = update_customerchargecardExternalkey.[false]

    Public Property exp_month() As String
        Get
            Return Me.exp_monthField
        End Get
        Set
            Me.exp_monthField = value
        End Set
    End Property

    Public Property exp_year() As String
        Get
            Return Me.exp_yearField
        End Get
        Set
            Me.exp_yearField = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property

    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
        End Set
    End Property

    Public Property defaultcard() As String
        Get
            Return Me.defaultcardField
        End Get
        Set
            Me.defaultcardField = value
        End Set
    End Property

    Public Property usebilltoaddr() As String
        Get
            Return Me.usebilltoaddrField
        End Get
        Set
            Me.usebilltoaddrField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_customerchargecardExternalkey.[false])>  _
    Public Property externalkey() As update_customerchargecardExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Has attributes only: recordno, plus externalkey when it differs from [false]. The result is an
''' empty delete_customerchargecard element.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_customerchargecard

    Private recordnoField As String

    Private externalkeyField As delete_customerchargecardExternalkey = delete_customerchargecardExternalkey.[false]

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_customerchargecardExternalkey.[false])>  _
    Public Property externalkey() As delete_customerchargecardExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Names its target through the object attribute and can carry a wrapped list of doctype strings.
''' Both attributes go on the describe start tag, and doctypes is its only possible child.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class describe

    Private doctypesField() As String

    Private objectField As String

    Private externalkeyField As describeExternalkey = describeExternalkey.[false]

    ''' <summary>
    ''' Two strings "a" and "b" give
    ''' &lt;doctypes&gt;&lt;doctype&gt;a&lt;/doctype&gt;&lt;doctype&gt;b&lt;/doctype&gt;&lt;/doctypes&gt;
    ''' inside describe. A Nothing array writes no doctypes element, and IsNullable false stops
    ''' Nothing strings from being written as nil items.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("doctype", IsNullable:=false)>  _
    Public Property doctypes() As String()
        Get
            Return Me.doctypesField
        End Get
        Set
            Me.doctypesField = value
        End Set
    End Property

    ''' <summary>
    ''' Bracketed because Object is a Visual Basic keyword. The brackets only escape the name, and
    ''' the XML attribute is still named object.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [object]() As String
        Get
            Return Me.objectField
        End Get
        Set
            Me.objectField = value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue suppresses the attribute while it holds [false], matching the field initializer
    ''' above.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(describeExternalkey.[false])>  _
    Public Property externalkey() As describeExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Can stand as its own root element. XmlElement on the array writes each entry directly as a
''' doctype child with no extra wrapper, so the XML matches the doctypes block that describe writes.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class doctypes

    Private doctypeField() As String

    ''' <summary>
    ''' Each array entry becomes a sibling doctype element. A Nothing or empty array leaves an empty
    ''' doctypes root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("doctype")>  _
    Public Property doctype() As String()
        Get
            Return Me.doctypeField
        End Get
        Set
            Me.doctypeField = value
        End Set
    End Property

End Class

''' <summary>
''' Has no properties, so an instance serializes to a bare describeall element, and the element name
''' alone makes up the XML.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class describeall
End Class

''' <summary>
''' Holds bank account details as strings plus a nested mailaddress, written as elements in
''' declaration order from customerid to defaultaccount. The class has no attributes.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_customerbankaccount

    Private customeridField As String

    ''' <summary>
    ''' Stored and written exactly as given. Being a string, it keeps leading zeros and any
    ''' separators that the caller includes.
    ''' </summary>
    Private accountnumberField As String

    Private routingnumberField As String

    Private accounttypeField As String

    Private banknameField As String

    Private accountholderField As String

    Private descriptionField As String

    Private statusField As String

    Private mailaddressField As mailaddress

    ''' <summary>
    ''' A string rather than a Boolean, so its text is passed through unchanged into the
    ''' defaultaccount element.
    ''' </summary>
    Private defaultaccountField As String

    Public Property customerid() As String
        Get
            Return Me.customeridField
        End Get
        Set
            Me.customeridField = value
        End Set
    End Property

    Public Property accountnumber() As String
        Get
            Return Me.accountnumberField
        End Get
        Set
            Me.accountnumberField = value
        End Set
    End Property

    Public Property routingnumber() As String
        Get
            Return Me.routingnumberField
        End Get
        Set
            Me.routingnumberField = value
        End Set
    End Property

    Public Property accounttype() As String
        Get
            Return Me.accounttypeField
        End Get
        Set
            Me.accounttypeField = value
        End Set
    End Property

    Public Property bankname() As String
        Get
            Return Me.banknameField
        End Get
        Set
            Me.banknameField = value
        End Set
    End Property

    Public Property accountholder() As String
        Get
            Return Me.accountholderField
        End Get
        Set
            Me.accountholderField = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property

    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
        End Set
    End Property

    Public Property defaultaccount() As String
        Get
            Return Me.defaultaccountField
        End Get
        Set
            Me.defaultaccountField = value
        End Set
    End Property

End Class

''' <summary>
''' Has no accountnumber, routingnumber, accounttype or bankname, so those fields cannot be changed
''' through this class. The account is chosen by the recordno attribute, and only the assigned
''' holder, description, status, address and default fields are written.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class update_customerbankaccount

    Private accountholderField As String

    Private descriptionField As String

    Private statusField As String

    Private mailaddressField As mailaddress

    Private defaultaccountField As String

    ''' <summary>
    ''' Written as an attribute on the update_customerbankaccount root, not as a child element.
    ''' </summary>
    Private recordnoField As String

    ''' <summary>
    ''' Starts at the DefaultValue member, so externalkey stays out of the XML unless it is changed.
    ''' </summary>
    Private externalkeyField As update_customerbankaccountExternalkey = update_customerbankaccountExternalkey.[false]

    Public Property accountholder() As String
        Get
            Return Me.accountholderField
        End Get
        Set
            Me.accountholderField = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property

    Public Property mailaddress() As mailaddress
        Get
            Return Me.mailaddressField
        End Get
        Set
            Me.mailaddressField = value
        End Set
    End Property

    Public Property defaultaccount() As String
        Get
            Return Me.defaultaccountField
        End Get
        Set
            Me.defaultaccountField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(update_customerbankaccountExternalkey.[false])>  _
    Public Property externalkey() As update_customerbankaccountExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Has attributes only. With recordno "3" and externalkey untouched, it serializes to an empty
''' delete_customerbankaccount element with recordno="3".
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class delete_customerbankaccount

    Private recordnoField As String

    Private externalkeyField As delete_customerbankaccountExternalkey = delete_customerbankaccountExternalkey.[false]

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property recordno() As String
        Get
            Return Me.recordnoField
        End Get
        Set
            Me.recordnoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(delete_customerbankaccountExternalkey.[false])>  _
    Public Property externalkey() As delete_customerbankaccountExternalkey
        Get
            Return Me.externalkeyField
        End Get
        Set
            Me.externalkeyField = value
        End Set
    End Property

End Class

''' <summary>
''' Has no attributes: classid is an ordinary child element written first. Unlike create_territory,
''' there is no ignoreduplicates flag.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://tempuri.org/api.v2.1"),  _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
Public Class create_class

    Private classidField As String

    Private nameField As String

    Private descriptionField As String

    Private parentidField As String

    Private statusField As String

    ''' <summary>
    ''' Nothing writes no customfields element, while an empty array writes an empty wrapper. A
    ''' caller wanting no custom fields in the XML should leave this Nothing.
    ''' </summary>
    Private customfieldsField() As customfield

    Public Property classid() As String
        Get
            Return Me.classidField
        End Get
        Set
            Me.classidField = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property

    Public Property parentid() As String
        Get
            Return Me.parentidField
        End Get
        Set
            Me.parentidField = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property

    ''' <summary>
    ''' Each entry becomes a customfield child inside a customfields wrapper, written last because
    ''' this property is declared last.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
    Public Property customfields() As customfield()
        Get
            Return Me.customfieldsField
        End Get
        Set
            Me.customfieldsField = value
        End Set
    End Property

End Class

End Namespace
