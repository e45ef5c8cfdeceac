' Defines the XML request shapes for listing records, reading one record by key, and creating,
' updating and deleting employees, earning types, employee rates and contacts. Each class maps to
' one element in a single shared XML namespace through System.Xml.Serialization attributes, so an
' XmlSerializer turns an instance into that element and reads it back. Plain properties become
' child elements, properties marked XmlAttribute become attributes of the class's own element, and
' array properties become a wrapper element holding repeated items. The classes hold state only:
' nothing here checks or converts values, so numbers, flags and identifiers held as strings go out
' exactly as set, and null references are left out of the XML.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace API21
    
    ''' <summary>
    ''' Element named get_list, usable as a document root or nested, because XmlRoot gives no name
    ''' and the serializer falls back to the class name. Its children are filter, sorts, fields and
    ''' additional_parameters, written in the order the properties are declared. object, start,
    ''' maxitems and showprivate become attributes of the same element. DebuggerStepThrough makes
    ''' the debugger step over these accessor bodies, and Serializable also allows runtime
    ''' serialization of the private fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [get_list]
        
        ''' <summary>
        ''' When null, no filter element is written and the request carries no filter; when parsed
        ''' XML lacks the element, this stays null.
        ''' </summary>
        Private filterField As filter
        
        ''' <summary>
        ''' Null leaves out the whole sorts wrapper, while an empty array still writes an empty
        ''' sorts element, so the two cases differ in the output.
        ''' </summary>
        Private sortsField() As sortfield
        
        ''' <summary>
        ''' Same null versus empty rule as the sorts array: null omits the fields wrapper, an empty
        ''' array writes it with no field children.
        ''' </summary>
        Private fieldsField() As String
        
        Private additional_parametersField() As parameter
        
        ''' <summary>
        ''' An enum is a value type and cannot be null, so the object attribute is written on every
        ''' serialization; an instance that was never assigned sends the enum's zero value.
        ''' </summary>
        Private objectField As get_listObject
        
        ''' <summary>
        ''' start and maxitems are strings, so a paging value such as "100" is copied into the
        ''' attribute verbatim; null omits the attribute, and nothing here checks that either value
        ''' is numeric.
        ''' </summary>
        Private startField As String
        
        Private maxitemsField As String
        
        ''' <summary>
        ''' The initializer matches the DefaultValue on the showprivate property, so a new instance
        ''' and a parsed element without the attribute both read false, and that value round-trips
        ''' without being written.
        ''' </summary>
        Private showprivateField As get_listShowprivate = get_listShowprivate.[false]
        
        Public Property filter() As filter
            Get
                Return Me.filterField
            End Get
            Set
                Me.filterField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serializes as a sorts wrapper holding one sortfield element per array entry, in array
        ''' order; two entries give two sortfield children. IsNullable:=false means a null entry is
        ''' not written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("sortfield", IsNullable:=false)>  _
        Public Property sorts() As sortfield()
            Get
                Return Me.sortsField
            End Get
            Set
                ' Only the array reference is stored, so changes the caller makes to the same
                ' array after this assignment show up when the object is serialized.
                Me.sortsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each string becomes the text of one field element inside the fields wrapper; the array
        ''' {"A", "B"} gives two field children carrying A and B in that order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("field", IsNullable:=false)>  _
        Public Property fields() As String()
            Get
                Return Me.fieldsField
            End Get
            Set
                Me.fieldsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper pattern as sorts and fields, with one parameter element per entry; the
        ''' parameter type's own members decide what each element contains.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("parameter", IsNullable:=false)>  _
        Public Property additional_parameters() As parameter()
            Get
                Return Me.additional_parametersField
            End Get
            Set
                Me.additional_parametersField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets are needed because Object is a Visual Basic keyword; the attribute name in
        ''' the XML is still object.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [object]() As get_listObject
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property start() As String
            Get
                Return Me.startField
            End Get
            Set
                Me.startField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null maxitems writes no attribute at all, which is different from writing an empty
        ''' one.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property maxitems() As String
            Get
                Return Me.maxitemsField
            End Get
            Set
                Me.maxitemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With DefaultValue set, the serializer skips this attribute while it equals false, so it
        ''' only appears in the XML when set to some other member of the enum.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(get_listShowprivate.[false])>  _
        Public Property showprivate() As get_listShowprivate
            Get
                Return Me.showprivateField
            End Get
            Set
                Me.showprivateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A single sort entry: the element's text is the value being sorted on and order is its
    ''' attribute. It is the item type inside get_list.sorts and inside the standalone sorts class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [sortfield]
        
        ''' <summary>
        ''' Value-type enum with no DefaultValue, so the order attribute is written on every
        ''' sortfield, carrying the zero value if never assigned.
        ''' </summary>
        Private orderField As sortfieldOrder
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property order() As sortfieldOrder
            Get
                Return Me.orderField
            End Get
            Set
                Me.orderField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText makes Value the element's text content instead of a child element; a null Value
        ''' leaves an element carrying only its order attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Standalone sorts element. Its array uses XmlElement without a wrapper, so every sortfield
    ''' sits directly inside sorts, which gives the same shape that get_list.sorts writes through
    ''' XmlArrayItem. get_list holds a plain array rather than this class, so the two are not linked
    ''' in code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [sorts]
        
        Private sortfieldField() As sortfield
        
        ''' <summary>
        ''' XmlElement on an array means repeated sortfield children with no extra wrapper; a null
        ''' array leaves the sorts element empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("sortfield")>  _
        Public Property sortfield() As sortfield()
            Get
                Return Me.sortfieldField
            End Get
            Set
                Me.sortfieldField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Standalone fields element whose string array becomes repeated field children directly, the
    ''' same XML shape that the fields array on get_list and get produces through XmlArrayItem.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [fields]
        
        Private fieldField() As String
        
        ''' <summary>
        ''' Each entry becomes one field element with the string as its text; a null array writes an
        ''' empty fields element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("field")>  _
        Public Property field() As String()
            Get
                Return Me.fieldField
            End Get
            Set
                Me.fieldField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Read request for one record: object and key pick the record as attributes, and an optional
    ''' fields list limits what comes back. The brackets are needed because Get is a Visual Basic
    ''' keyword; the element name stays get.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [get]
        
        Private fieldsField() As String
        
        ''' <summary>
        ''' Always written as an attribute, because an enum cannot be null and no DefaultValue lets
        ''' the serializer skip it.
        ''' </summary>
        Private objectField As getObject
        
        ''' <summary>
        ''' Identifies the record to read; null omits the key attribute, and nothing here requires
        ''' it to be set.
        ''' </summary>
        Private keyField As String
        
        ''' <summary>
        ''' The initializer and the DefaultValue on the property agree on false, so externalkey is
        ''' left out of the XML unless changed, and a parsed element without it reads false.
        ''' </summary>
        Private externalkeyField As getExternalkey = getExternalkey.[false]
        
        ''' <summary>
        ''' Null omits the fields wrapper, which is different from sending an empty one; each string
        ''' becomes one field child.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("field", IsNullable:=false)>  _
        Public Property fields() As String()
            Get
                Return Me.fieldsField
            End Get
            Set
                Me.fieldsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property [object]() As getObject
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when the value differs from false, because the serializer compares against
        ''' this default before emitting the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(getExternalkey.[false])>  _
        Public Property externalkey() As getExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Create request for an employee. Every property except ignoreduplicates is a child element,
    ''' written in declaration order with employeeid first, so inserting a property between two
    ''' others changes where its element appears in the output. A property left null writes nothing,
    ''' so only assigned values reach the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [create_employee]
        
        ''' <summary>
        ''' Here employeeid is a child element; delete_employee and update_employee carry it as an
        ''' attribute instead, so the same value ends up in a different place in each request.
        ''' </summary>
        Private employeeidField As String
        
        ''' <summary>
        ''' Held and written as plain text; no formatting or masking is applied before
        ''' serialization.
        ''' </summary>
        Private ssnField As String
        
        Private titleField As String
        
        Private locationidField As String
        
        Private departmentidField As String
        
        Private classidField As String
        
        Private supervisoridField As String
        
        ''' <summary>
        ''' birthdate, startdate and enddate are typed as classes of the same names, so each becomes
        ''' a nested element shaped by its own type; null leaves that element out.
        ''' </summary>
        Private birthdateField As birthdate
        
        Private startdateField As startdate
        
        Private enddateField As enddate
        
        Private terminationtypeField As String
        
        Private employeetypeField As String
        
        Private genderField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Free-form string; nothing here limits it to a list of codes.
        ''' </summary>
        Private currencyField As String
        
        ''' <summary>
        ''' externalid is sent only on create; update_employee has no matching element.
        ''' </summary>
        Private externalidField As String
        
        Private name1099Field As String
        
        Private form1099typeField As String
        
        Private form1099boxField As String
        
        Private earningtypenameField As String
        
        Private postactualcostField As String
        
        ''' <summary>
        ''' Points to a personalinfo object, whose single Item chooses between a full contact and a
        ''' contact name.
        ''' </summary>
        Private personalinfoField As personalinfo
        
        ''' <summary>
        ''' Backing array for the contactlist wrapper, one contactitem element per entry; null omits
        ''' the wrapper.
        ''' </summary>
        Private contactlistField() As contactitem
        
        Private paymethodField As String
        
        Private paymentnotifyField As String
        
        Private achenabledField As String
        
        ''' <summary>
        ''' The ach values are plain strings, so leading zeros in a routing or account number
        ''' survive because no numeric conversion happens.
        ''' </summary>
        Private achbankroutingnumberField As String
        
        Private achaccountnumberField As String
        
        Private achaccounttypeField As String
        
        Private achremittancetypeField As String
        
        ''' <summary>
        ''' Extra values sent as one customfield element per entry inside a customfields wrapper;
        ''' the customfield type decides each element's content.
        ''' </summary>
        Private customfieldsField() As customfield
        
        Private mergepaymentreqField As String
        
        ''' <summary>
        ''' Defaults to false, matching the DefaultValue on the ignoreduplicates property, so the
        ''' attribute is written only when changed.
        ''' </summary>
        Private ignoreduplicatesField As create_employeeIgnoreduplicates = create_employeeIgnoreduplicates.[false]
        
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        Public Property ssn() As String
            Get
                Return Me.ssnField
            End Get
            Set
                Me.ssnField = value
            End Set
        End Property
        
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property
        
        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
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
        
        Public Property birthdate() As birthdate
            Get
                Return Me.birthdateField
            End Get
            Set
                Me.birthdateField = value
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
        
        Public Property terminationtype() As String
            Get
                Return Me.terminationtypeField
            End Get
            Set
                Me.terminationtypeField = value
            End Set
        End Property
        
        Public Property employeetype() As String
            Get
                Return Me.employeetypeField
            End Get
            Set
                Me.employeetypeField = value
            End Set
        End Property
        
        Public Property gender() As String
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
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
        
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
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
        
        Public Property name1099() As String
            Get
                Return Me.name1099Field
            End Get
            Set
                Me.name1099Field = value
            End Set
        End Property
        
        Public Property form1099type() As String
            Get
                Return Me.form1099typeField
            End Get
            Set
                Me.form1099typeField = value
            End Set
        End Property
        
        Public Property form1099box() As String
            Get
                Return Me.form1099boxField
            End Get
            Set
                Me.form1099boxField = value
            End Set
        End Property
        
        Public Property earningtypename() As String
            Get
                Return Me.earningtypenameField
            End Get
            Set
                Me.earningtypenameField = value
            End Set
        End Property
        
        Public Property postactualcost() As String
            Get
                Return Me.postactualcostField
            End Get
            Set
                Me.postactualcostField = value
            End Set
        End Property
        
        Public Property personalinfo() As personalinfo
            Get
                Return Me.personalinfoField
            End Get
            Set
                Me.personalinfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serializes as a contactlist wrapper with one contactitem child per entry, in array
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>  _
        Public Property contactlist() As contactitem()
            Get
                Return Me.contactlistField
            End Get
            Set
                Me.contactlistField = value
            End Set
        End Property
        
        Public Property paymethod() As String
            Get
                Return Me.paymethodField
            End Get
            Set
                Me.paymethodField = value
            End Set
        End Property
        
        Public Property paymentnotify() As String
            Get
                Return Me.paymentnotifyField
            End Get
            Set
                Me.paymentnotifyField = value
            End Set
        End Property
        
        Public Property achenabled() As String
            Get
                Return Me.achenabledField
            End Get
            Set
                Me.achenabledField = value
            End Set
        End Property
        
        Public Property achbankroutingnumber() As String
            Get
                Return Me.achbankroutingnumberField
            End Get
            Set
                Me.achbankroutingnumberField = value
            End Set
        End Property
        
        Public Property achaccountnumber() As String
            Get
                Return Me.achaccountnumberField
            End Get
            Set
                Me.achaccountnumberField = value
            End Set
        End Property
        
        Public Property achaccounttype() As String
            Get
                Return Me.achaccounttypeField
            End Get
            Set
                Me.achaccounttypeField = value
            End Set
        End Property
        
        Public Property achremittancetype() As String
            Get
                Return Me.achremittancetypeField
            End Get
            Set
                Me.achremittancetypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper pattern, one customfield element per array entry; a null array writes no
        ''' customfields element.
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
        
        Public Property mergepaymentreq() As String
            Get
                Return Me.mergepaymentreqField
            End Get
            Set
                Me.mergepaymentreqField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only attribute on create_employee, and it is left out of the XML while it equals
        ''' false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(create_employeeIgnoreduplicates.[false])>  _
        Public Property ignoreduplicates() As create_employeeIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds exactly one of two children, chosen by the runtime type of Item, and is shared by
    ''' create_employee and update_employee.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [personalinfo]
        
        ''' <summary>
        ''' Typed Object because two different element types share this one slot.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' A contact instance serializes as a contact element and a String as a contactname element
        ''' whose text is the string; reading maps each element name back to its type. Any other
        ''' type makes serialization fail, and null leaves personalinfo empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("contact", GetType(contact)),  _
         System.Xml.Serialization.XmlElementAttribute("contactname", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Delete request with only attributes, so it serializes as an empty element: employeeid "E1"
    ''' with externalkey false gives a delete_employee element carrying just employeeid="E1".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [delete_employee]
        
        Private employeeidField As String
        
        ''' <summary>
        ''' Starts at false, the same value as the DefaultValue below, so externalkey is omitted
        ''' until set to something else.
        ''' </summary>
        Private externalkeyField As delete_employeeExternalkey = delete_employeeExternalkey.[false]
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The attribute appears only when the value differs from false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(delete_employeeExternalkey.[false])>  _
        Public Property externalkey() As delete_employeeExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Update request for an employee. It has the same child elements as create_employee except
    ''' employeeid, which becomes an attribute, and externalid, which is absent. It adds the
    ''' set_nulls and externalkey attributes. Properties left null write nothing, so only assigned
    ''' values are sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [update_employee]
        
        Private ssnField As String
        
        Private titleField As String
        
        Private locationidField As String
        
        Private departmentidField As String
        
        Private classidField As String
        
        Private supervisoridField As String
        
        ''' <summary>
        ''' Typed the same way as on create_employee, as a nested element or nothing when null.
        ''' </summary>
        Private birthdateField As birthdate
        
        Private startdateField As startdate
        
        Private enddateField As enddate
        
        Private terminationtypeField As String
        
        Private employeetypeField As String
        
        Private genderField As String
        
        Private statusField As String
        
        Private currencyField As String
        
        Private name1099Field As String
        
        Private form1099typeField As String
        
        Private form1099boxField As String
        
        Private earningtypenameField As String
        
        Private postactualcostField As String
        
        ''' <summary>
        ''' Same either-or holder used by create_employee; see the personalinfo class for how the
        ''' choice is made.
        ''' </summary>
        Private personalinfoField As personalinfo
        
        Private contactlistField() As contactitem
        
        Private paymethodField As String
        
        Private paymentnotifyField As String
        
        Private achenabledField As String
        
        Private achbankroutingnumberField As String
        
        Private achaccountnumberField As String
        
        Private achaccounttypeField As String
        
        Private achremittancetypeField As String
        
        Private customfieldsField() As customfield
        
        Private mergepaymentreqField As String
        
        ''' <summary>
        ''' Declared after the element properties, but it serializes as an attribute, so its place
        ''' in the class has no effect on element order.
        ''' </summary>
        Private employeeidField As String
        
        ''' <summary>
        ''' set_nulls and externalkey both start at false and match their DefaultValue, so neither
        ''' is written until changed.
        ''' </summary>
        Private set_nullsField As update_employeeSet_nulls = update_employeeSet_nulls.[false]
        
        Private externalkeyField As update_employeeExternalkey = update_employeeExternalkey.[false]
        
        Public Property ssn() As String
            Get
                Return Me.ssnField
            End Get
            Set
                Me.ssnField = value
            End Set
        End Property
        
        Public Property title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property locationid() As String
            Get
                Return Me.locationidField
            End Get
            Set
                Me.locationidField = value
            End Set
        End Property
        
        Public Property departmentid() As String
            Get
                Return Me.departmentidField
            End Get
            Set
                Me.departmentidField = value
            End Set
        End Property
        
        Public Property classid() As String
            Get
                Return Me.classidField
            End Get
            Set
                Me.classidField = value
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
        
        Public Property birthdate() As birthdate
            Get
                Return Me.birthdateField
            End Get
            Set
                Me.birthdateField = value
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
        
        Public Property terminationtype() As String
            Get
                Return Me.terminationtypeField
            End Get
            Set
                Me.terminationtypeField = value
            End Set
        End Property
        
        Public Property employeetype() As String
            Get
                Return Me.employeetypeField
            End Get
            Set
                Me.employeetypeField = value
            End Set
        End Property
        
        Public Property gender() As String
            Get
                Return Me.genderField
            End Get
            Set
                Me.genderField = value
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
        
        Public Property currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property name1099() As String
            Get
                Return Me.name1099Field
            End Get
            Set
                Me.name1099Field = value
            End Set
        End Property
        
        Public Property form1099type() As String
            Get
                Return Me.form1099typeField
            End Get
            Set
                Me.form1099typeField = value
            End Set
        End Property
        
        Public Property form1099box() As String
            Get
                Return Me.form1099boxField
            End Get
            Set
                Me.form1099boxField = value
            End Set
        End Property
        
        Public Property earningtypename() As String
            Get
                Return Me.earningtypenameField
            End Get
            Set
                Me.earningtypenameField = value
            End Set
        End Property
        
        Public Property postactualcost() As String
            Get
                Return Me.postactualcostField
            End Get
            Set
                Me.postactualcostField = value
            End Set
        End Property
        
        Public Property personalinfo() As personalinfo
            Get
                Return Me.personalinfoField
            End Get
            Set
                Me.personalinfoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("contactitem", IsNullable:=false)>  _
        Public Property contactlist() As contactitem()
            Get
                Return Me.contactlistField
            End Get
            Set
                Me.contactlistField = value
            End Set
        End Property
        
        Public Property paymethod() As String
            Get
                Return Me.paymethodField
            End Get
            Set
                Me.paymethodField = value
            End Set
        End Property
        
        Public Property paymentnotify() As String
            Get
                Return Me.paymentnotifyField
            End Get
            Set
                Me.paymentnotifyField = value
            End Set
        End Property
        
        Public Property achenabled() As String
            Get
                Return Me.achenabledField
            End Get
            Set
                Me.achenabledField = value
            End Set
        End Property
        
        Public Property achbankroutingnumber() As String
            Get
                Return Me.achbankroutingnumberField
            End Get
            Set
                Me.achbankroutingnumberField = value
            End Set
        End Property
        
        Public Property achaccountnumber() As String
            Get
                Return Me.achaccountnumberField
            End Get
            Set
                Me.achaccountnumberField = value
            End Set
        End Property
        
        Public Property achaccounttype() As String
            Get
                Return Me.achaccounttypeField
            End Get
            Set
                Me.achaccounttypeField = value
            End Set
        End Property
        
        Public Property achremittancetype() As String
            Get
                Return Me.achremittancetypeField
            End Get
            Set
                Me.achremittancetypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("customfield", IsNullable:=false)>  _
        Public Property customfields() As customfield()
            Get
                Return Me.customfieldsField
            End Get
            Set
                Me.customfieldsField = value
            End Set
        End Property
        
        Public Property mergepaymentreq() As String
            Get
                Return Me.mergepaymentreqField
            End Get
            Set
                Me.mergepaymentreqField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Identifies the employee being updated, as an attribute of update_employee; null omits
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when different from false; a parsed element without it keeps the false from
        ''' the field initializer.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_employeeSet_nulls.[false])>  _
        Public Property set_nulls() As update_employeeSet_nulls
            Get
                Return Me.set_nullsField
            End Get
            Set
                Me.set_nullsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same default handling as set_nulls: left out while false.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(update_employeeExternalkey.[false])>  _
        Public Property externalkey() As update_employeeExternalkey
            Get
                Return Me.externalkeyField
            End Get
            Set
                Me.externalkeyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Create request for an earning type, made only of child elements in declaration order, with
    ''' name first; there are no attributes, so every value is an element or is omitted when null.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [create_earningtype]
        
        Private nameField As String
        
        Private methodField As String
        
        Private billableacctnoField As String
        
        Private nonbillableacctnoField As String
        
        ''' <summary>
        ''' A string, so a multiplier such as "1.5" is written exactly as given and never parsed
        ''' here.
        ''' </summary>
        Private ratemultiplierField As String
        
        Private customfieldsField() As customfield
        
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property method() As String
            Get
                Return Me.methodField
            End Get
            Set
                Me.methodField = value
            End Set
        End Property
        
        Public Property billableacctno() As String
            Get
                Return Me.billableacctnoField
            End Get
            Set
                Me.billableacctnoField = value
            End Set
        End Property
        
        Public Property nonbillableacctno() As String
            Get
                Return Me.nonbillableacctnoField
            End Get
            Set
                Me.nonbillableacctnoField = value
            End Set
        End Property
        
        Public Property ratemultiplier() As String
            Get
                Return Me.ratemultiplierField
            End Get
            Set
                Me.ratemultiplierField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One customfield element per entry inside a customfields wrapper; null omits it.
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
    
    ''' <summary>
    ''' Update request for an earning type. name is not an element here; the key attribute
    ''' identifies the record, and the other elements carry the values to change, each omitted when
    ''' null.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [update_earningtype]
        
        Private methodField As String
        
        Private billableacctnoField As String
        
        Private nonbillableacctnoField As String
        
        Private ratemultiplierField As String
        
        Private customfieldsField() As customfield
        
        ''' <summary>
        ''' Declared last, but as an attribute it does not affect the order of the child elements.
        ''' </summary>
        Private keyField As String
        
        Public Property method() As String
            Get
                Return Me.methodField
            End Get
            Set
                Me.methodField = value
            End Set
        End Property
        
        Public Property billableacctno() As String
            Get
                Return Me.billableacctnoField
            End Get
            Set
                Me.billableacctnoField = value
            End Set
        End Property
        
        Public Property nonbillableacctno() As String
            Get
                Return Me.nonbillableacctnoField
            End Get
            Set
                Me.nonbillableacctnoField = value
            End Set
        End Property
        
        Public Property ratemultiplier() As String
            Get
                Return Me.ratemultiplierField
            End Get
            Set
                Me.ratemultiplierField = value
            End Set
        End Property
        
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
        ''' key attribute naming the earning type to update; null writes no key.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Delete request holding only a key attribute, so it serializes as an empty element, or as a
    ''' bare element with no attributes when key is null.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [delete_earningtype]
        
        Private keyField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Create request for an employee rate: employeeid, ratestartdate, billingrate, salaryrate and
    ''' customfields as child elements in that order, with no attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [create_employeerate]
        
        Private employeeidField As String
        
        ''' <summary>
        ''' ratestartdate is its own type, so it is written as a nested element shaped by that type;
        ''' null omits it.
        ''' </summary>
        Private ratestartdateField As ratestartdate
        
        ''' <summary>
        ''' billingrate and salaryrate are strings, passed through unchanged with no numeric check.
        ''' </summary>
        Private billingrateField As String
        
        Private salaryrateField As String
        
        Private customfieldsField() As customfield
        
        Public Property employeeid() As String
            Get
                Return Me.employeeidField
            End Get
            Set
                Me.employeeidField = value
            End Set
        End Property
        
        Public Property ratestartdate() As ratestartdate
            Get
                Return Me.ratestartdateField
            End Get
            Set
                Me.ratestartdateField = value
            End Set
        End Property
        
        Public Property billingrate() As String
            Get
                Return Me.billingrateField
            End Get
            Set
                Me.billingrateField = value
            End Set
        End Property
        
        Public Property salaryrate() As String
            Get
                Return Me.salaryrateField
            End Get
            Set
                Me.salaryrateField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Update request for an employee rate. employeeid is not carried; the key attribute identifies
    ''' the rate, and each null element is left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [update_employeerate]
        
        Private ratestartdateField As ratestartdate
        
        Private billingrateField As String
        
        Private salaryrateField As String
        
        Private customfieldsField() As customfield
        
        Private keyField As String
        
        Public Property ratestartdate() As ratestartdate
            Get
                Return Me.ratestartdateField
            End Get
            Set
                Me.ratestartdateField = value
            End Set
        End Property
        
        Public Property billingrate() As String
            Get
                Return Me.billingrateField
            End Get
            Set
                Me.billingrateField = value
            End Set
        End Property
        
        Public Property salaryrate() As String
            Get
                Return Me.salaryrateField
            End Get
            Set
                Me.salaryrateField = value
            End Set
        End Property
        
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
        ''' key attribute for the rate being updated; null omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Delete request for an employee rate, an empty element whose only content is the key
    ''' attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [delete_employeerate]
        
        Private keyField As String
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property key() As String
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Create request for a contact. Every property except ignoreduplicates is a child element,
    ''' written in declaration order starting with contactname; null properties are omitted, so only
    ''' assigned values are sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://tempuri.org/api.v2.1"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/api.v2.1", IsNullable:=false)>  _
    Public Class [create_contact]
        
        Private contactnameField As String
        
        Private printasField As String
        
        Private companynameField As String
        
        ''' <summary>
        ''' A string rather than a boolean, so whatever text is assigned is written as is.
        ''' </summary>
        Private taxableField As String
        
        Private taxgroupField As String
        
        Private prefixField As String
        
        Private firstnameField As String
        
        Private lastnameField As String
        
        Private initialField As String
        
        Private phone1Field As String
        
        Private phone2Field As String
        
        Private cellphoneField As String
        
        Private pagerField As String
        
        Private faxField As String
        
        Private email1Field As String
        
        Private email2Field As String
        
        Private url1Field As String
        
        Private url2Field As String
        
        Private statusField As String
        
        ''' <summary>
        ''' mailaddress is its own type and serializes as a nested element; null leaves it out.
        ''' </summary>
        Private mailaddressField As mailaddress
        
        Private taxidField As String
        
        Private externalidField As String
        
        ''' <summary>
        ''' Starts at false, matching the DefaultValue on the ignoreduplicates property, so the
        ''' attribute is omitted unless changed.
        ''' </summary>
        Private ignoreduplicatesField As create_contactIgnoreduplicates = create_contactIgnoreduplicates.[false]
        
        Public Property contactname() As String
            Get
                Return Me.contactnameField
            End Get
            Set
                Me.contactnameField = value
            End Set
        End Property
        
        Public Property printas() As String
            Get
                Return Me.printasField
            End Get
            Set
                Me.printasField = value
            End Set
        End Property
        
        Public Property companyname() As String
            Get
                Return Me.companynameField
            End Get
            Set
                Me.companynameField = value
            End Set
        End Property
        
        Public Property taxable() As String
            Get
                Return Me.taxableField
            End Get
            Set
                Me.taxableField = value
            End Set
        End Property
        
        Public Property taxgroup() As String
            Get
                Return Me.taxgroupField
            End Get
            Set
                Me.taxgroupField = value
            End Set
        End Property
        
        Public Property prefix() As String
            Get
                Return Me.prefixField
            End Get
            Set
                Me.prefixField = value
            End Set
        End Property
        
        Public Property firstname() As String
            Get
                Return Me.firstnameField
            End Get
            Set
                Me.firstnameField = value
            End Set
        End Property
        
        Public Property lastname() As String
            Get
                Return Me.lastnameField
            End Get
            Set
                Me.lastnameField = value
            End Set
        End Property
        
        Public Property initial() As String
            Get
                Return Me.initialField
            End Get
            Set
                Me.initialField = value
            End Set
        End Property
        
        Public Property phone1() As String
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
            End Set
        End Property
        
        Public Property phone2() As String
            Get
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
            End Set
        End Property
        
        Public Property cellphone() As String
            Get
                Return Me.cellphoneField
            End Get
            Set
                Me.cellphoneField = value
            End Set
        End Property
        
        Public Property pager() As String
            Get
                Return Me.pagerField
            End Get
            Set
                Me.pagerField = value
            End Set
        End Property
        
        Public Property fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        Public Property email1() As String
            Get
                Return Me.email1Field
            End Get
            Set
                Me.email1Field = value
            End Set
        End Property
        
        Public Property email2() As String
            Get
                Return Me.email2Field
            End Get
            Set
                Me.email2Field = value
            End Set
        End Property
        
        Public Property url1() As String
            Get
                Return Me.url1Field
            End Get
            Set
                Me.url1Field = value
            End Set
        End Property
        
        Public Property url2() As String
            Get
                Return Me.url2Field
            End Get
            Set
                Me.url2Field = value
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
        
        Public Property taxid() As String
            Get
                Return Me.taxidField
            End Get
            Set
                Me.taxidField = value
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
        ''' Written only when the value differs from false; a parsed element without it reads false
        ''' from the initializer.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(create_contactIgnoreduplicates.[false])>  _
        Public Property ignoreduplicates() As create_contactIgnoreduplicates
            Get
                Return Me.ignoreduplicatesField
            End Get
            Set
                Me.ignoreduplicatesField = value
            End Set
        End Property
    End Class
    
End Namespace
